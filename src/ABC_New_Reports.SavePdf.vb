' Builds a PDF sheet for the report the form currently lists and opens it in the
' GeneratePresentationAllReport form. The click handler first stops when the total label shows no
' records. It then matches the form-level ReportType string against the codes "1" to "14". Each
' matching code stores a file name in saveFileName, sets a heading, and assigns the result of
' Pdfpages.TestwithAddressNew2016, called with PDFArray, its count and that report's column lists,
' before showing the viewer. CheckBox6 picks one of two argument pairs for every call, 34 with 15
' or 17 with 30, so PDFArray, Totallbl and the totals boxes must be filled before the button is
' clicked.
Imports Perfect_Agent_Plus.Common
Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a click on Button5. The Ifs compare one string against distinct values, so at most
    ''' one block runs. A ReportType outside "1" to "14" passes the guard and then leaves the method
    ''' without building or showing anything.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' Read once before any branch, so every call gets the same element count of PDFArray. Each
        ' call passes it through Val rather than as the Integer itself.
        Dim counttotal As Integer = PDFArray.Count
        ' Date-range caption built from the two pickers' displayed text, so it follows each
        ' picker's format: pickers showing X and Y give "( X - Y )". Only codes 1, 6, 7, 8, 12, 13
        ' and 14 pass it; the other codes pass an empty string in that place.
        Dim Para1 As String = "( " & DateTimePicker1.Text & " - " & DateTimePicker2.Text & " )"

        ' Guards on the label text, not on PDFArray. Only the exact texts "" and "Total : 0" stop
        ' the report, so a label reading "Total:0" or "Total : 00" lets the list through. Or
        ' evaluates both comparisons, which costs nothing here since both are plain string tests.
        If Totallbl.Text = "" Or Totallbl.Text = "Total : 0" Then
            ' Exits before saveFileName or any viewer property is touched, so they keep whatever
            ' the last successful click set.
            MsgBox("Record Not Found.......", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        ' Code 1 is the only report whose footer carries figures. txtPremium and txtCommission are
        ' read at click time, so they must already hold this list's totals.
        If ReportType.Equals("1") Then
            saveFileName = "Due List"
            GeneratePresentationAllReport.TopHeading = "Premium Due List"
            ' When checked, CheckBox6 passes 34 as the first argument and 15 after the 70; when
            ' clear, it passes 17 and 30. Headers, column lists and captions are the same in both
            ' branches of every report, and only the footer spacing in codes 2 to 5 differs.
            If CheckBox6.Checked = True Then
                ' Twelve columns: the count 12 matches the index list 0 to 11, the ascending
                ' integer list and the header list, each with twelve entries. The footer array has
                ' fourteen slots: slot 1 holds the padded premium label with txtPremium.Text, slot
                ' 5 the commission label and slot 7 txtCommission.Text.
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 280, 335, 400, 445, 500, 545, 585, 655, 710}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Premium Due Statement", Para1, New String() {"", "          Total Premium : " & txtPremium.Text, "", "", "", "Total Due Commission :", "", txtCommission.Text, "", "", "", "", "", ""})
            Else
                ' Same sheet as the checked branch, built with 17 and 30 instead of 34 and 15.
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 280, 335, 400, 445, 500, 545, 585, 655, 710}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Premium Due Statement", Para1, New String() {"", "          Total Premium : " & txtPremium.Text, "", "", "", "Total Due Commission :", "", txtCommission.Text, "", "", "", "", "", ""})
            End If
            ' TopHeading and showsheet are assigned before Show, so the viewer already holds them
            ' when it appears.
            GeneratePresentationAllReport.Show()
        End If

        ' Codes 2 to 5 share one fifteen-column layout that replaces Premium(+TAX) with Inst.,
        ' Late Fee, Total and Valid Upto. They differ only in file name, heading and the statement
        ' title string.
        If ReportType.Equals("2") Then
            saveFileName = "Out List"
            GeneratePresentationAllReport.TopHeading = "Outstanding List"
            If CheckBox6.Checked = True Then
                ' No date caption is passed for these lists. Footer slots 1 and 5 hold a single
                ' space here, while the unchecked branch puts two spaces in slot 1, so the sheet
                ' receives space-only text rather than empty strings in those slots.
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Outstanding Statement", "", New String() {"", " ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            Else
                ' The count 15 matches the fifteen indices, the fifteen integers and the fifteen
                ' headers, as in the checked branch.
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Outstanding Statement", "", New String() {"", "  ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Code 3 repeats the code 2 layout with its own file name, heading and "Lapsed Statement"
        ' title.
        If ReportType.Equals("3") Then
            saveFileName = "Lapsed List"
            GeneratePresentationAllReport.TopHeading = "Lapsed List"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Lapsed Statement", "", New String() {"", " ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Lapsed Statement", "", New String() {"", "  ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Code 4 repeats the code 2 layout under the current-month lapsed names and title.
        If ReportType.Equals("4") Then
            saveFileName = "Current Month Lapsed List"
            GeneratePresentationAllReport.TopHeading = "Current Month Lapsed List"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Current Month Lapsed Statement", "", New String() {"", " ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Current Month Lapsed Statement", "", New String() {"", "  ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            End If

            GeneratePresentationAllReport.Show()
        End If

        ' Code 5 reuses the code 2 layout. Its title string is "Multiple Due Statement", while the
        ' file name and heading read "Multiple List".
        If ReportType.Equals("5") Then
            saveFileName = "Multiple List"
            GeneratePresentationAllReport.TopHeading = "Multiple List"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Multiple Due Statement", "", New String() {"", " ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 15, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, New Integer() {23, 48, 94, 230, 280, 333, 376, 417, 455, 490, 510, 560, 610, 670, 722}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Inst.", "Late Fee", "Total", "Valid Upto", "Mobile No.", "Agency Code"}, "Multiple Due Statement", "", New String() {"", "  ", "", "", "", " ", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Codes 6, 8 and 12 use thirteen columns, with Maturity between F.U.P. and Mode, and all
        ' pass the date caption. Code 6's integer list differs from that of codes 8 and 12 from
        ' the sixth entry through the twelfth (360, 402, ... against 365, 407, ...), and all three
        ' end on 710.
        If ReportType.Equals("6") Then
            saveFileName = "Policy Register"
            GeneratePresentationAllReport.TopHeading = "Policy Register"
            If CheckBox6.Checked = True Then
                ' The count 13 matches the thirteen indices, integers and headers. The footer
                ' array has fifteen empty slots, so this report passes no footer text and reads
                ' neither totals box.
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 13, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}, New Integer() {25, 50, 100, 261, 305, 360, 402, 450, 493, 535, 575, 630, 710}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Maturity", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Policy Register", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 13, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}, New Integer() {25, 50, 100, 261, 305, 360, 402, 450, 493, 535, 575, 630, 710}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Maturity", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Policy Register", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Code 7 has fourteen columns, inserting SB Due and SB Amount after F.U.P. It uses an
        ' integer list starting at 23, like codes 2 to 5, rather than one starting at 25.
        If ReportType.Equals("7") Then

            saveFileName = "SB Due"
            GeneratePresentationAllReport.TopHeading = "SB Due"
            If CheckBox6.Checked = True Then
                ' Fourteen headers, indices and integers, plus the date caption and a fifteen-slot
                ' empty footer.
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 14, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13}, New Integer() {23, 48, 94, 230, 280, 325, 365, 407, 450, 488, 535, 575, 630, 710}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "SB Due", "SB Amount", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Servival Benefits Due", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 14, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13}, New Integer() {23, 48, 94, 230, 280, 325, 365, 407, 450, 488, 535, 575, 630, 710}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "SB Due", "SB Amount", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Servival Benefits Due", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Code 8 uses exactly the same count, integer list and thirteen headers as code 12; only
        ' the file name, heading and title differ.
        If ReportType.Equals("8") Then
            saveFileName = "Maturity Due Statement"
            GeneratePresentationAllReport.TopHeading = "Maturity Due Statement"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 13, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}, New Integer() {25, 50, 100, 261, 305, 365, 407, 455, 498, 540, 580, 635, 710}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Maturity", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Maturity Due Statement", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 13, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}, New Integer() {25, 50, 100, 261, 305, 365, 407, 455, 498, 540, 580, 635, 710}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Maturity", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Maturity Due Statement", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Codes 9 and 10 reuse code 1's twelve headers and integer list. They pass no date caption
        ' and an empty fifteen-slot footer, so neither totals text box is read for them.
        If ReportType.Equals("9") Then

            saveFileName = "Reduced Paid Up List"
            GeneratePresentationAllReport.TopHeading = "Reduced Paid Up List"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 280, 335, 400, 445, 500, 545, 585, 655, 710}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Reduced Paid Up List", "", New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 280, 335, 400, 445, 500, 545, 585, 655, 710}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Reduced Paid Up List", "", New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Code 10 is identical to code 9 apart from its file name, heading and "Paid Up List"
        ' title.
        If ReportType.Equals("10") Then

            saveFileName = "Paid Up List"
            GeneratePresentationAllReport.TopHeading = "Paid Up List"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 280, 335, 400, 445, 500, 545, 585, 655, 710}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Paid Up List", "", New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 280, 335, 400, 445, 500, 545, 585, 655, 710}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Paid Up List", "", New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Code 11 keeps code 1's twelve headers but has its own integer list. From the fourth
        ' entry on, it reads 261, 310, ... 690, against code 1's 280, 335, ... 710.
        If ReportType.Equals("11") Then
            saveFileName = "Inforce Policies List"
            GeneratePresentationAllReport.TopHeading = "Inforce Policies List"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 261, 310, 365, 407, 450, 493, 535, 600, 690}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Inforce Policies List", "", New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, New Integer() {25, 50, 100, 261, 310, 365, 407, 450, 493, 535, 600, 690}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "Inforce Policies List", "", New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Code 12 passes exactly the code 8 column lists and the date caption, with "New Business"
        ' as file name, heading and title.
        If ReportType.Equals("12") Then

            saveFileName = "New Business"
            GeneratePresentationAllReport.TopHeading = "New Business"
            If CheckBox6.Checked = True Then
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 13, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}, New Integer() {25, 50, 100, 261, 305, 365, 407, 455, 498, 540, 580, 635, 710}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Maturity", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "New Business", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 13, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}, New Integer() {25, 50, 100, 261, 305, 365, 407, 455, 498, 540, 580, 635, 710}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Sum Assured", "Plan Term PPT", "D.O.C.", "F.U.P.", "Maturity", "Mode", "Premium", "Premium(+TAX)", "Mobile No.", "Agency Code"}, "New Business", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            GeneratePresentationAllReport.Show()
        End If

        ' Codes 13 and 14 use six columns: Sr.No., policy, holder, one date, mobile and agency.
        ' The count 6 matches six indices, six integers and six headers, while the footer array
        ' still has fifteen empty slots.
        If ReportType.Equals("13") Then
            saveFileName = "Birth Day Due"
            GeneratePresentationAllReport.TopHeading = "Birth Day Due"
            If CheckBox6.Checked = True Then

                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 6, New Integer() {0, 1, 2, 3, 4, 5}, New Integer() {25, 55, 120, 310, 380, 430}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Birth Date", "Mobile No.", "Agency Code"}, "Birth Day Due", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})

            Else
                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 6, New Integer() {0, 1, 2, 3, 4, 5}, New Integer() {25, 55, 120, 310, 380, 430}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Birth Date", "Mobile No.", "Agency Code"}, "Birth Day Due", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})

            End If
            GeneratePresentationAllReport.Show()

        End If

        ' Code 14 is code 13 with "Marriage Date" as the fourth header and its own names; the
        ' integer list 25, 55, 120, 310, 380, 430 is unchanged.
        If ReportType.Equals("14") Then
            saveFileName = "Marriage Anniversary Due"
            GeneratePresentationAllReport.TopHeading = "Marriage Anniversary Due"
            If CheckBox6.Checked = True Then

                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(34, PDFArray, Val(counttotal), 6, New Integer() {0, 1, 2, 3, 4, 5}, New Integer() {25, 55, 120, 310, 380, 430}, 70, 15, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Marriage Date", "Mobile No.", "Agency Code"}, "Marriage Anniversary Due", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            Else

                GeneratePresentationAllReport.showsheet = Pdfpages.TestwithAddressNew2016(17, PDFArray, Val(counttotal), 6, New Integer() {0, 1, 2, 3, 4, 5}, New Integer() {25, 55, 120, 310, 380, 430}, 70, 30, New String() {"Sr.No.", "Policy No.", "Policy Holder Name", "Marriage Date", "Mobile No.", "Agency Code"}, "Marriage Anniversary Due", Para1, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            ' Code 14 is the last code tested, so the method ends after this Show. A new code
            ' needs its own block with count, index list, integer list and header list of matching
            ' length.
            GeneratePresentationAllReport.Show()
        End If

    End Sub
End Class
