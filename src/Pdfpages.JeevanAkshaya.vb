' Builds a multi-page A4 PDF from the values currently shown on the seltavex189 form, then asks
' the user where to save it. The first page is the form's PicPDF image stretched over almost the
' whole sheet. The next page has a header image, the name, premium, age, pension amount and
' pension mode, and the start of the yearly table taken from the rows of seltavex189.D121. The
' rest of that table spills onto at most two more pages of 38 rows each. A final page lists every
' row of the PensionView grid. All drawing uses fonts and a pen declared outside this method, and
' the document is written to disk only when the save dialog returns OK.
Partial Module Pdfpages
    Sub JeevanAkshaya()
        Dim doc As New PdfSharp.Pdf.PdfDocument
        Dim page As PdfSharp.Pdf.PdfPage = doc.AddPage()
        page.Size = PdfSharp.PageSize.A4
        Dim gr As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
        ' Places the image at (8, 20) with size 578 by 795 points, which nearly fills an A4 sheet
        ' of about 595 by 842 points.
        gr.DrawImage(ToXImage(seltavex189.PicPDF.Image), 8, 20, 578, 795)
        Dim page1 As PdfSharp.Pdf.PdfPage = doc.AddPage()
        page1.Size = PdfSharp.PageSize.A4
        Dim gr1 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page1)
        ' The header image covers y from 20 to 120. The title and the detail lines drawn below, at
        ' y 25 to 90, sit on top of it because they are drawn after it.
        gr1.DrawImage(ImageFind("HI"), 8, 20, 578, 100)

        ' The pen is not declared in this method, so setting its width changes shared state. Every
        ' line drawn below, on all pages, is 2 points wide.
        pen.Width = 2

        ' These two rules at y 147 and y 183 frame the three-line column headings, which are drawn
        ' at y 150, 160 and 170.
        gr1.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, 147), New PdfSharp.Drawing.XPoint(15, 147))
        gr1.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, 183), New PdfSharp.Drawing.XPoint(15, 183))

        gr1.DrawString("JEEVAN SELTAVEX - VI  (Plan Code : 189)", Arial12, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(180, 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gr1.DrawString("Name", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(15, 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString(seltavex189.ComboNameTitle1.Text + " " + seltavex189.txtName1.Text, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gr1.DrawString("Premium Amount*", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(15, 70, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        ' Val reads the leading number of each text box and gives 0 for text that is not numeric.
        ' For example, "100000" and "1800" add up to 101800 before the total goes to IC.
        gr1.DrawString(IC(Val(seltavex189.txtSP1.Text) + Val(seltavex189.txtST1.Text)), Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 70, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Age", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(15, 90, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString(seltavex189.txtAge1.Text, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 90, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gr1.DrawString("Pension Amount", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(350, 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString(IC(Val(seltavex189.txtPen1.Text)), Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(450, 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Pension Mode", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(350, 70, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString(seltavex189.ComboPensionMode1.Text, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(450, 70, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        ' These are the x positions of the five table columns: Year, Age, Single Premium Amount,
        ' Yearly Pension Amount, and Amount Payable on Death. The same positions are used on every
        ' table page.
        Dim ps() As Integer = {15, 55, 200, 330, 480}

        gr1.DrawString("Year", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(0), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Age", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(1), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Single ", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(2), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Premium ", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(2), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Amount", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(2), 170, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Yearly", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(3), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Pension", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(3), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Amount", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(3), 170, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Amount Payable", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(4), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("on Death of ", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(4), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Annuitant", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(4), 170, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        Dim i As Integer = 0
        Dim tot As Integer = 0
        Dim d As Integer = 0
        Dim e As Integer = 0

        Dim upper As Integer
        Dim pfpg, spfpg, tpfpg As Integer

        ' m is the number of grid rows that get printed. It counts all rows except the last two,
        ' and the row loops below read row indexes 0 through m - 1.
        Dim m As Integer = seltavex189.D121.Rows.Count - 2
        Dim r As Integer

        Dim io As Integer = 0

        ' io is the number of table pages needed. The first page holds 30 rows and each later page
        ' holds 38, so the limits are 30, 68 and 106 rows. For m of 107 or more, io stays 0 and
        ' all three page counts keep their default value of 0, so no table rows are drawn.
        If m < 31 Then
            io = 1
        ElseIf m < 69 Then
            io = 2
        ElseIf m < 107 Then
            io = 3
        End If
        ' pfpg, spfpg and tpfpg are the row counts for the first, second and third table pages.
        ' They always add up to m when io is not 0. For example, 45 grid rows give m = 43 and io =
        ' 2, which puts 30 rows on the first page and 13 on the second, at indexes 30 to 42.
        If io = 1 Then
            pfpg = m
            spfpg = 0
            tpfpg = 0
        End If
        If io = 2 Then
            pfpg = 30
            spfpg = m - 30
            tpfpg = 0
        End If
        If io = 3 Then
            pfpg = 30
            spfpg = 38
            tpfpg = m - 68
        End If

        upper = 0

        ' Rows start at y 188, just below the rule at 183, and each row moves down 20 points. With
        ' 30 rows, the last row is drawn at y 768, which leaves room for the footer at 813.
        r = 188
        Dim y As Integer
        For y = 0 To pfpg - 1
            upper = y + 0
            ' Cell 2 of each row is skipped. Cells 0, 1, 3, 4 and 5 map to the five header columns
            ' in order.
            gr1.DrawString(seltavex189.D121.Rows(upper).Cells(0).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(0), r, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gr1.DrawString(seltavex189.D121.Rows(upper).Cells(1).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(1), r, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gr1.DrawString(seltavex189.D121.Rows(upper).Cells(3).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(2), r, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gr1.DrawString(seltavex189.D121.Rows(upper).Cells(4).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(3), r, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gr1.DrawString(seltavex189.D121.Rows(upper).Cells(5).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(4), r, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            r = r + 20

        Next
        ' The closing rule is drawn only on the page where the table ends. It sits 2 points above
        ' the next free row position, so it is drawn directly under the last row.
        If io = 1 Then
            gr1.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, r - 2), New PdfSharp.Drawing.XPoint(15, r - 2))
            If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                d = 0
                e = i
            End If

        End If

        ' Every page that gets drawn on repeats this two-line footer at y 813 and 820, independent
        ' of how many rows are on the page.
        gr1.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gr1.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        ' The second table page continues from row index 30, right after the 30 rows on the first
        ' page. It starts at y 25 because it has no header block.
        If io >= 2 Then

            Dim page460 As PdfSharp.Pdf.PdfPage = doc.AddPage()
            page460.Size = PdfSharp.PageSize.A4
            Dim los As Integer = 25
            Dim grsp As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page460)

            For y = 0 To spfpg - 1
                ' The offset of 30 must match pfpg when io is 2 or 3. If the first-page capacity
                ' changes, this offset, the limits above, and the offset of 68 below must all
                ' change together.
                upper = y + 30
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(0).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(0), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(1).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(1), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(3).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(2), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(4).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(3), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(5).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(4), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                los = los + 20
            Next
            ' When io is 3, the table continues on the third page, so no closing rule is drawn
            ' here.
            If io = 2 Then
                grsp.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, los - 2), New PdfSharp.Drawing.XPoint(15, los - 2))
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                    d = 0
                    e = i
                End If
            End If


            grsp.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            grsp.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        End If

        ' The third page starts at row index 68, which is 30 rows on the first page plus 38 on the
        ' second. With 38 rows, the last row is drawn at y 765 and the rule at 783, both above the
        ' footer.
        If io >= 3 Then

            Dim page460 As PdfSharp.Pdf.PdfPage = doc.AddPage()
            page460.Size = PdfSharp.PageSize.A4
            Dim los As Integer = 25
            Dim grsp As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page460)

            For y = 0 To tpfpg - 1
                upper = y + 68
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(0).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(0), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(1).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(1), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(3).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(2), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(4).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(3), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                grsp.DrawString(seltavex189.D121.Rows(upper).Cells(5).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ps(4), los, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                los = los + 20
            Next
            If io = 3 Then
                grsp.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, los - 2), New PdfSharp.Drawing.XPoint(15, los - 2))
            End If


            grsp.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            grsp.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        End If

        ' The pension options page always comes last, whatever the value of io. Unlike the yearly
        ' table, it is never split, so all of its rows go on this one page.
        Dim Ptage As PdfSharp.Pdf.PdfPage = doc.AddPage()
        Ptage.Size = PdfSharp.PageSize.A4
        Dim pontab As Integer = 40

        Dim grptab As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(Ptage)
        ' The purchase price shown here is the raw text of txtSP1. It differs from the premium on
        ' the details page, which adds txtST1 to it.
        grptab.DrawString("Pension Amount Available (Purchase Price : Rs. " + seltavex189.txtSP1.Text + ")", Arial12, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(15, pontab, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        grptab.DrawString("Pension Option", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(15, pontab + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        grptab.DrawString("Yearly", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(260, pontab + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        grptab.DrawString("Half Yearly", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(340, pontab + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        grptab.DrawString("Quarterly", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, pontab + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        grptab.DrawString("Monthly", Arial10, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(500, pontab + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        ' These two rules at pontab + 28 and pontab + 45 frame the heading row at pontab + 30.
        ' Data rows then start 50 points below the title.
        grptab.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, pontab + 28), New PdfSharp.Drawing.XPoint(15, pontab + 28))
        grptab.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, pontab + 45), New PdfSharp.Drawing.XPoint(15, pontab + 45))
        pontab = pontab + 50
        ' This loop leaves out only the last PensionView row, while the yearly table leaves out
        ' the last two rows of D121. Cell 0 holds the option label and cells 1 to 4 fill the
        ' Yearly, Half Yearly, Quarterly and Monthly columns.
        For k = 0 To seltavex189.PensionView.Rows.Count - 2
            grptab.DrawString(seltavex189.PensionView.Rows(k).Cells(0).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(15, pontab, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            grptab.DrawString(seltavex189.PensionView.Rows(k).Cells(1).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(260, pontab, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            grptab.DrawString(seltavex189.PensionView.Rows(k).Cells(2).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(340, pontab, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            grptab.DrawString(seltavex189.PensionView.Rows(k).Cells(3).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, pontab, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            grptab.DrawString(seltavex189.PensionView.Rows(k).Cells(4).Value, Arial10N, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(500, pontab, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            pontab = pontab + 20
        Next
        ' pontab has already moved past the last row, so this rule falls 2 points above where the
        ' next row would have started.
        grptab.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, pontab - 2), New PdfSharp.Drawing.XPoint(15, pontab - 2))
        grptab.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        grptab.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


        Dim sfd As New SaveFileDialog

        With sfd
            .Title = "Save PDF File As"
            .DefaultExt = "pdf"
            ' The suggested name comes from Common.saveFileName and the folder starts at the
            ' user's Desktop. OverwritePrompt makes the dialog ask before an existing file is
            ' replaced.
            .FileName = Common.saveFileName
            .Filter = "Pdf Files|*.pdf"
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            .OverwritePrompt = True

            ' If the user cancels, the document is never saved and no message is shown. Any
            ' exception thrown by doc.Save is not handled here.
            If .ShowDialog = DialogResult.OK Then
                doc.Save(sfd.FileName)
                MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)
            End If
        End With
        ' The dialog is disposed after the With block in both the OK and the cancel cases.
        sfd.Dispose()
    End Sub
End Module
