''' <summary>
''' Copies the plan and rate grids of the HigherRiskCover form into this form, builds a PDF from
''' them with PdfSharp and shows it in an embedded Acrobat viewer. Load fills DVPlan and
''' DataGridView2, sets the default pictures and fills the agency combo. After that, addPDFDoc reads
''' fixed cells of both grids, adds a cover page, a cash-flow page and an optional agent-copy page,
''' saves HRC.pdf under ECircular and points the viewer at it. Changing the agency code or either
''' checkbox rebuilds the file. A picture picker panel steps the shared countImage counter through
''' 47 images.
''' </summary>
Public Class GeneratePresentationHRC
    Private Sub GeneratePresentationHRC_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Centres a panel that is taken to be 1000 wide. For example, a form width of 1400 gives x
        ' = 200. The Double result is converted to Integer implicitly, so 1401 gives 200.5, which
        ' rounds to 200.
        Panel1.Location = New Point((Me.Width - 1000) / 2, 0)
        Panel1.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel1.Height - 40
        DVPlan.Rows.Clear()
        DataGridView2.Rows.Clear()
        ' The same variable is reused for both source grids. Each source row must have at least as
        ' many columns as the indexes read below.
        Dim dt As DataGridView = HigherRiskCover.DataGridView2

        For i As Integer = 0 To dt.Rows.Count - 1
            ' Copies columns 0 to 10 of each source row in order, so column positions match
            ' between the two forms.
            DataGridView2.Rows.Add(dt(0, i).Value, dt(1, i).Value, dt(2, i).Value, dt(3, i).Value, dt(4, i).Value, dt(5, i).Value, dt(6, i).Value, dt(7, i).Value, dt(8, i).Value, dt(9, i).Value, dt(10, i).Value)
        Next

        dt = HigherRiskCover.DVPlan
        For i As Integer = 0 To dt.RowCount - 1
            ' Copies columns 0 to 15 and 19 to 27 as they are. Columns 16 to 18 are always written
            ' as empty strings.
            DVPlan.Rows.Add(dt(0, i).Value, dt(1, i).Value, dt(2, i).Value, dt(3, i).Value, dt(4, i).Value, dt(5, i).Value, dt(6, i).Value, dt(7, i).Value, dt(8, i).Value, dt(9, i).Value, dt(10, i).Value, dt(11, i).Value, dt(12, i).Value, dt(13, i).Value, dt(14, i).Value, dt(15, i).Value, "", "", "", dt(19, i).Value, dt(20, i).Value, dt(21, i).Value, dt(22, i).Value, dt(23, i).Value, dt(24, i).Value, dt(25, i).Value, dt(26, i).Value, dt(27, i).Value)
        Next
        
        ' This starting picture is set while countImage is still 0. The first Next click therefore
        ' shows PicChil1, not the picture after PicEndo6.
        setPic.Image = images.PicEndo6.Image
        PicCover.Image = images.PicEndo12.Image

        ' Runs after both grids are filled. Any SelectedIndexChanged it raises therefore reaches
        ' addPDFDoc with data already in place.
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole document from scratch on every call. It needs at least two rows in each
    ''' grid and non-null cells at every index read, because ToString on an empty cell would throw.
    ''' </summary>
    Sub addPDFDoc()
        Dim document As PdfSharp.Pdf.PdfDocument = New PdfSharp.Pdf.PdfDocument()
        ' Joins columns 22 and 23 of the first plan row with a space. The result is passed as the
        ' first argument to every page builder.
        Dim Ptrem As String = DVPlan(22, 0).Value.ToString() & " " & DVPlan(23, 0).Value.ToString()
        Dim Age As String = DVPlan(1, 0).Value.ToString()
        Dim Plan As String = DVPlan(0, 0).Value.ToString()
        ' Joins the first row with the second-to-last row. With 5 rows, column 2 of rows 0 and 3
        ' gives "a/b". The premium and accidental values come from the last row instead.
        Dim SumAssured As String = DVPlan(2, 0).Value.ToString() & "/" & DVPlan(2, DVPlan.RowCount - 2).Value.ToString()
        Dim yearlyPremium As String = DVPlan(6, DVPlan.RowCount - 1).Value.ToString()
        Dim Mode As String = DVPlan(11, 0).Value.ToString()
        ' Rows 0 and 1 of DataGridView2 feed the M/F values, and its last row feeds the T value.
        Dim naturalM As String = DataGridView2(6, 0).Value.ToString()
        Dim naturalF As String = DataGridView2(6, 1).Value.ToString()
        Dim naturalT As String = DataGridView2(6, DataGridView2.RowCount - 1).Value.ToString()
        Dim accidental As String = DVPlan(8, DVPlan.RowCount - 1).Value.ToString()
        Dim rateMale As String = DataGridView2(5, 0).Value.ToString()
        Dim rateFemale As String = DataGridView2(5, 1).Value.ToString()
        ' Unlike the two rates above it, this reads column 9 of the last row rather than column 5.
        Dim rateComn As String = DataGridView2(9, DataGridView2.RowCount - 1).Value.ToString()

        ' Only the four plans listed are mapped. Any other plan leaves planNo empty, and the empty
        ' string is passed to the cover page.
        Dim planNo As String = ""
        If Plan = "814" Then
            planNo = "214"
        End If
        If Plan = "815" Then
            planNo = "215"
        End If
        If Plan = "820" Then
            planNo = "220"
        End If
        If Plan = "821" Then
            planNo = "221"
        End If

        ' AddPageCoverHRC reads this array by position, so the order must not change. Slot 3 is
        ' always the literal "Yly".
        Dim totalDivident As String() = New String() {planNo, SumAssured, yearlyPremium, "Yly", Age, Ptrem, naturalM, naturalF, naturalT, accidental, rateMale, rateFemale, rateComn}

        ' Pages are appended in call order: cover, then cash flow, then the optional agent copy.
        NewPDFReport.ReportPages.AddPageCoverHRC(GDComboAgencyCode.Text, totalDivident, document)
        ' The letter string and the index array (which repeats 0) are passed as they are. How they
        ' pair with DataGridView2 columns is decided inside AddPageCashFlow.
        NewPDFReport.ReportPages.AddPageCashFlow(Ptrem, Age, GDComboAgencyCode.Text, "YARIPTNSLM", New Integer() {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView2, document)


        ' The agent-copy page is added only when Acopy is checked. Bns only switches the letter
        ' string: the "HI" letters are included when it is checked, while the index array stays
        ' the same.
        If Acopy.Checked = True Then
            If Bns.Checked = True Then
                NewPDFReport.ReportPages.AddPageAgentCopy(Ptrem, Age, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", New Integer() {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, New String() {}, DVPlan, document)
            Else
                NewPDFReport.ReportPages.AddPageAgentCopy(Ptrem, Age, GDComboAgencyCode.Text, "ABCDEFGJKLMNO", New Integer() {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, New String() {}, DVPlan, document)
            End If
        End If

        ' Before an existing file is deleted, the viewer is pointed away from it, so the old
        ' document is no longer displayed while it is removed and saved again under the same path.
        If System.IO.File.Exists(Application.StartupPath & "/ECircular/HRC.pdf") = True Then
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/HRC.pdf")
            document.Save(Application.StartupPath & "/ECircular/HRC.pdf")
        Else
            document.Save(Application.StartupPath & "/ECircular/HRC.pdf")
        End If
        ' Set after saving, so the viewer loads the newly written file.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/HRC.pdf"

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Passes the viewer and the name "HRC" to the shared save helper.
        Common.SAVEPDF(AxAcroPDF1, "HRC")
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Opens the picture picker. The currently chosen picture stays in setPic until Button6
        ' applies it.
        SetImage.Visible = True
    End Sub

    ''' <summary>
    ''' Picker position shared by Allimage1 and Allimage2. It is 0 until the first step and
    ''' otherwise stays between 1 and 47.
    ''' </summary>
    Dim countImage As Integer = 0
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Allimage2()
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Copies the picked picture to PicCover, closes the picker and rebuilds the PDF.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        addPDFDoc()
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Allimage1()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Closes the picker without copying the picture or rebuilding the PDF.
        SetImage.Visible = False
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking, so every toggle rebuilds and reloads the PDF.
    ''' </summary>
    Private Sub Acopy_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Acopy.CheckedChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Rebuilding here matters only when Acopy is checked, but the file is regenerated either way.
    ''' </summary>
    Private Sub Bns_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Bns.CheckedChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Each agency change rebuilds the document with the new GDComboAgencyCode.Text on every page.
    ''' </summary>
    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Steps back one picture, with a floor of 1. For example, 5 becomes 4 and shows PicChil4,
    ''' while 1 stays at 1. From 0 the counter stays at 0, no branch matches and setPic keeps its
    ''' image.
    ''' </summary>
    Private Sub Allimage1()
        If countImage <= 1 Then
        Else
            countImage = countImage - 1
        End If

        ' Fixed order: 1–10 Chil, 11–12 Whole, 13–14 Term, 15–19 Money, 20–34 Endo, 35–47 Mix.
        ' Allimage2 uses the same table, so both must be changed together.
        If countImage = 1 Then
            setPic.Image = images.PicChil1.Image
        ElseIf countImage = 2 Then
            setPic.Image = images.PicChil2.Image
        ElseIf countImage = 3 Then
            setPic.Image = images.PicChil3.Image
        ElseIf countImage = 4 Then
            setPic.Image = images.PicChil4.Image
        ElseIf countImage = 5 Then
            setPic.Image = images.PicChil5.Image
        ElseIf countImage = 6 Then
            setPic.Image = images.PicChil6.Image
        ElseIf countImage = 7 Then
            setPic.Image = images.PicChil7.Image
        ElseIf countImage = 8 Then
            setPic.Image = images.PicChil8.Image
        ElseIf countImage = 9 Then
            setPic.Image = images.PicChil9.Image
        ElseIf countImage = 10 Then
            setPic.Image = images.PicChil10.Image
        ElseIf countImage = 11 Then
            setPic.Image = images.PicWhole1.Image
        ElseIf countImage = 12 Then
            setPic.Image = images.PicWhole2.Image
        ElseIf countImage = 13 Then
            setPic.Image = images.PicTerm1.Image
        ElseIf countImage = 14 Then
            setPic.Image = images.PicTerm2.Image
        ElseIf countImage = 15 Then
            setPic.Image = images.PicMoney1.Image
        ElseIf countImage = 16 Then
            setPic.Image = images.PicMoney2.Image
        ElseIf countImage = 17 Then
            setPic.Image = images.PicMoney3.Image
        ElseIf countImage = 18 Then
            setPic.Image = images.PicMoney4.Image
        ElseIf countImage = 19 Then
            setPic.Image = images.PicMoney5.Image
        ElseIf countImage = 20 Then
            setPic.Image = images.PicEndo1.Image
        ElseIf countImage = 21 Then
            setPic.Image = images.PicEndo2.Image
        ElseIf countImage = 22 Then
            setPic.Image = images.PicEndo3.Image
        ElseIf countImage = 23 Then
            setPic.Image = images.PicEndo4.Image
        ElseIf countImage = 24 Then
            setPic.Image = images.PicEndo5.Image
        ElseIf countImage = 25 Then
            setPic.Image = images.PicEndo6.Image
        ElseIf countImage = 26 Then
            setPic.Image = images.PicEndo7.Image
        ElseIf countImage = 27 Then
            setPic.Image = images.PicEndo8.Image
        ElseIf countImage = 28 Then
            setPic.Image = images.PicEndo9.Image
        ElseIf countImage = 29 Then
            setPic.Image = images.PicEndo10.Image
        ElseIf countImage = 30 Then
            setPic.Image = images.PicEndo11.Image
        ElseIf countImage = 31 Then
            setPic.Image = images.PicEndo12.Image
        ElseIf countImage = 32 Then
            setPic.Image = images.PicEndo13.Image
        ElseIf countImage = 33 Then
            setPic.Image = images.PicEndo14.Image
        ElseIf countImage = 34 Then
            setPic.Image = images.PicEndo15.Image
        ElseIf countImage = 35 Then
            setPic.Image = images.PicMix1.Image
        ElseIf countImage = 36 Then
            setPic.Image = images.PicMix2.Image
        ElseIf countImage = 37 Then
            setPic.Image = images.PicMix3.Image
        ElseIf countImage = 38 Then
            setPic.Image = images.PicMix4.Image
        ElseIf countImage = 39 Then
            setPic.Image = images.PicMix5.Image
        ElseIf countImage = 40 Then
            setPic.Image = images.PicMix6.Image
        ElseIf countImage = 41 Then
            setPic.Image = images.PicMix7.Image
        ElseIf countImage = 42 Then
            setPic.Image = images.PicMix8.Image
        ElseIf countImage = 43 Then
            setPic.Image = images.PicMix9.Image
        ElseIf countImage = 44 Then
            setPic.Image = images.PicMix10.Image
        ElseIf countImage = 45 Then
            setPic.Image = images.PicMix11.Image
        ElseIf countImage = 46 Then
            setPic.Image = images.PicMix12.Image
        ElseIf countImage = 47 Then
            setPic.Image = images.PicMix13.Image
        End If
    End Sub

    ''' <summary>
    ''' Steps forward one picture, with a cap of 47. For example, 0 becomes 1 and shows PicChil1,
    ''' while 47 stays at 47 and shows PicMix13 again.
    ''' </summary>
    Private Sub Allimage2()
        If countImage = 47 Then
        Else
            countImage = countImage + 1
        End If

        ' Same position-to-picture table as in Allimage1. Adding a picture means raising the cap
        ' of 47 here and extending both tables.
        If countImage = 1 Then
            setPic.Image = images.PicChil1.Image
        ElseIf countImage = 2 Then
            setPic.Image = images.PicChil2.Image
        ElseIf countImage = 3 Then
            setPic.Image = images.PicChil3.Image
        ElseIf countImage = 4 Then
            setPic.Image = images.PicChil4.Image
        ElseIf countImage = 5 Then
            setPic.Image = images.PicChil5.Image
        ElseIf countImage = 6 Then
            setPic.Image = images.PicChil6.Image
        ElseIf countImage = 7 Then
            setPic.Image = images.PicChil7.Image
        ElseIf countImage = 8 Then
            setPic.Image = images.PicChil8.Image
        ElseIf countImage = 9 Then
            setPic.Image = images.PicChil9.Image
        ElseIf countImage = 10 Then
            setPic.Image = images.PicChil10.Image
        ElseIf countImage = 11 Then
            setPic.Image = images.PicWhole1.Image
        ElseIf countImage = 12 Then
            setPic.Image = images.PicWhole2.Image
        ElseIf countImage = 13 Then
            setPic.Image = images.PicTerm1.Image
        ElseIf countImage = 14 Then
            setPic.Image = images.PicTerm2.Image
        ElseIf countImage = 15 Then
            setPic.Image = images.PicMoney1.Image
        ElseIf countImage = 16 Then
            setPic.Image = images.PicMoney2.Image
        ElseIf countImage = 17 Then
            setPic.Image = images.PicMoney3.Image
        ElseIf countImage = 18 Then
            setPic.Image = images.PicMoney4.Image
        ElseIf countImage = 19 Then
            setPic.Image = images.PicMoney5.Image
        ElseIf countImage = 20 Then
            setPic.Image = images.PicEndo1.Image
        ElseIf countImage = 21 Then
            setPic.Image = images.PicEndo2.Image
        ElseIf countImage = 22 Then
            setPic.Image = images.PicEndo3.Image
        ElseIf countImage = 23 Then
            setPic.Image = images.PicEndo4.Image
        ElseIf countImage = 24 Then
            setPic.Image = images.PicEndo5.Image
        ElseIf countImage = 25 Then
            setPic.Image = images.PicEndo6.Image
        ElseIf countImage = 26 Then
            setPic.Image = images.PicEndo7.Image
        ElseIf countImage = 27 Then
            setPic.Image = images.PicEndo8.Image
        ElseIf countImage = 28 Then
            setPic.Image = images.PicEndo9.Image
        ElseIf countImage = 29 Then
            setPic.Image = images.PicEndo10.Image
        ElseIf countImage = 30 Then
            setPic.Image = images.PicEndo11.Image
        ElseIf countImage = 31 Then
            setPic.Image = images.PicEndo12.Image
        ElseIf countImage = 32 Then
            setPic.Image = images.PicEndo13.Image
        ElseIf countImage = 33 Then
            setPic.Image = images.PicEndo14.Image
        ElseIf countImage = 34 Then
            setPic.Image = images.PicEndo15.Image
        ElseIf countImage = 35 Then
            setPic.Image = images.PicMix1.Image
        ElseIf countImage = 36 Then
            setPic.Image = images.PicMix2.Image
        ElseIf countImage = 37 Then
            setPic.Image = images.PicMix3.Image
        ElseIf countImage = 38 Then
            setPic.Image = images.PicMix4.Image
        ElseIf countImage = 39 Then
            setPic.Image = images.PicMix5.Image
        ElseIf countImage = 40 Then
            setPic.Image = images.PicMix6.Image
        ElseIf countImage = 41 Then
            setPic.Image = images.PicMix7.Image
        ElseIf countImage = 42 Then
            setPic.Image = images.PicMix8.Image
        ElseIf countImage = 43 Then
            setPic.Image = images.PicMix9.Image
        ElseIf countImage = 44 Then
            setPic.Image = images.PicMix10.Image
        ElseIf countImage = 45 Then
            setPic.Image = images.PicMix11.Image
        ElseIf countImage = 46 Then
            setPic.Image = images.PicMix12.Image
        ElseIf countImage = 47 Then
            setPic.Image = images.PicMix13.Image
        End If
    End Sub
End Class
