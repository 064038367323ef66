''' <summary>
''' Builds and previews a PDF illustration for plan MBP821 from grid data copied off the
''' MoneyBackWithPension821 form. On load it copies three source grids row by row into local grids,
''' sets the default pictures and passes the agency combo to PerFectNew.FillAgeents. addPDFDoc reads
''' fixed cells of the local grids and asks NewPDFReport.ReportPages to add a cover page, a
''' cash-flow page, an optional pension cash-flow page and an optional agent-copy page to a new
''' PdfSharp document. It then saves the document under ECircular and points the AxAcroPDF1 viewer
''' at the file. The checkbox, agency and picture-confirm handlers each call addPDFDoc, so the whole
''' file is rebuilt on every change, while a picture picker steps countImage through 47 fixed
''' images.
''' </summary>
Public Class GeneratePresentationMBP821
    ''' <summary>
    ''' Position in the picture picker, kept between 1 and 47 once either arrow has been used. It
    ''' starts at 0 whatever picture is preset, so the first step in either direction lands on 1.
    ''' </summary>
    Dim countImage As Integer = 0
    Private Sub GeneratePresentationMBP821_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres Panel1 as if it were 1000 pixels wide; for example, a form width of 1400 gives X
        ' = (1400 - 1000) / 2 = 200.
        Me.Panel1.Location = New Point(((Me.Width - 1000) / 2), 0)
        Me.Panel1.Height = Me.Height - 45
        ' The viewer takes the panel height less 40, leaving room for the panel's other controls
        ' above or below it.
        Me.AxAcroPDF1.Height = Me.Panel1.Height - 40

        DVPlan.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim MBP821 As DataGridView
        ' The three copy loops read by fixed column position, so each local grid must have at
        ' least as many columns as the source: 10 for the pension grid, 11 for DataGridView2 and
        ' 28 for DVPlan.
        MBP821 = MoneyBackWithPension821.DataGridView1Pen
        For i = 0 To MBP821.Rows.Count - 1
            DataGridView1Pen.Rows.Add(MBP821.Item(0, i).Value, MBP821.Item(1, i).Value, MBP821.Item(2, i).Value, MBP821.Item(3, i).Value, MBP821.Item(4, i).Value, MBP821.Item(5, i).Value, MBP821.Item(6, i).Value, MBP821.Item(7, i).Value, MBP821.Item(8, i).Value, MBP821.Item(9, i).Value)
        Next

        MBP821 = MoneyBackWithPension821.DataGridView2
        For i = 0 To MBP821.Rows.Count - 1
            DataGridView2.Rows.Add(MBP821.Item(0, i).Value, MBP821.Item(1, i).Value, MBP821.Item(2, i).Value, MBP821.Item(3, i).Value, MBP821.Item(4, i).Value, MBP821.Item(5, i).Value, MBP821.Item(6, i).Value, MBP821.Item(7, i).Value, MBP821.Item(8, i).Value, MBP821.Item(9, i).Value, MBP821.Item(10, i).Value)
        Next

        MBP821 = MoneyBackWithPension821.DVPlan
        For i = 0 To MBP821.Rows.Count - 1
            DVPlan.Rows.Add(MBP821.Item(0, i).Value, MBP821.Item(1, i).Value, MBP821.Item(2, i).Value, MBP821.Item(3, i).Value, MBP821.Item(4, i).Value, MBP821.Item(5, i).Value, MBP821.Item(6, i).Value, MBP821.Item(7, i).Value, MBP821.Item(8, i).Value, MBP821.Item(9, i).Value, MBP821.Item(10, i).Value, MBP821.Item(11, i).Value, MBP821.Item(12, i).Value, MBP821.Item(13, i).Value, MBP821.Item(14, i).Value, MBP821.Item(15, i).Value, MBP821.Item(16, i).Value, MBP821.Item(17, i).Value, MBP821.Item(18, i).Value, MBP821.Item(19, i).Value, MBP821.Item(20, i).Value, MBP821.Item(21, i).Value, MBP821.Item(22, i).Value, MBP821.Item(23, i).Value, MBP821.Item(24, i).Value, MBP821.Item(25, i).Value, MBP821.Item(26, i).Value, MBP821.Item(27, i).Value)
        Next

        ' The cover picture and the picker's preview start on fixed images, independent of
        ' countImage.
        setPic.Image = images.PicMoney4.Image
        PicCover.Image = images.PicMoney3.Image
        ' The agency combo is handed over here because every generated page takes
        ' GDComboAgencyCode.Text as an argument.
        PerFectNew.FillAgeents(GDComboAgencyCode)
    End Sub
    Public Sub addPDFDoc()
        ' A fresh document is built on each call, so pages never pile up across regenerations.
        Dim doc As New PdfSharp.Pdf.PdfDocument()

        ' The plan label joins columns 22 and 23 of the first DVPlan row; term and premium also
        ' come from that first row.
        Dim plan As String = DVPlan.Item(22, 0).Value.ToString + " " + DVPlan.Item(23, 0).Value.ToString
        Dim term As String = DVPlan.Item(1, 0).Value.ToString

        ' Joins column 2 of the first row with column 2 of the second-to-last row, while totnap
        ' and maxbn below read the very last row. The grid therefore needs at least two rows, or
        ' the index falls outside the grid.
        Dim sum As String = (DVPlan.Item(2, 0).Value.ToString + "/" + DVPlan.Item(2, DVPlan.RowCount - 2).Value.ToString)
        Dim totnap As String = DVPlan.Item(6, DVPlan.RowCount - 1).Value.ToString
        Dim prem As String = DVPlan.Item(11, 0).Value.ToString
        ' snt1, snt2, Bn1 and Bn2 read rows 0 and 1 of DataGridView2, so that grid also needs at
        ' least two rows before a PDF can be built.
        Dim snt1 As String = DataGridView2(6, 0).Value.ToString
        Dim snt2 As String = DataGridView2(6, 1).Value.ToString
        Dim snt3 As String = DataGridView2(6, DataGridView2.RowCount - 1).Value.ToString
        Dim maxbn As String = DVPlan.Item(8, DVPlan.RowCount - 1).Value.ToString
        Dim Bn1 As String = DataGridView2(5, 0).Value.ToString
        Dim Bn2 As String = DataGridView2(5, 1).Value.ToString
        Dim nbn As String = DataGridView2(9, DataGridView2.RowCount - 1).Value.ToString
        ' The cover values are passed by position only, so reordering or inserting an element
        ' changes which value goes into which slot.
        Dim Covers() As String = {"1921", sum, totnap, "Yly", term, plan, snt1, snt2, snt3, maxbn, Bn1, Bn2, nbn}
        NewPDFReport.ReportPages.AddPageCoverCP821(GDComboAgencyCode.Text, Covers, doc)

        ' The integer array is a column map for DataGridView2 in which column 0 appears twice. The
        ' pension page below uses the same map and header string on DataGridView1Pen.
        NewPDFReport.ReportPages.AddPageCashFlow(plan, term, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView2, doc)
        ' The pension cash-flow page is added only when the pension grid holds rows.
        If DataGridView1Pen.RowCount > 0 Then
            NewPDFReport.ReportPages.AddPageCashFlowPen(plan, term, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView1Pen, doc)
        End If
        If Acopy.Checked Then
            ' The two agent-copy calls differ only in the header string: the second lacks the
            ' letters H and I, so it is two entries shorter while the column map stays the same.
            If Bns.Checked Then
                NewPDFReport.ReportPages.AddPageAgentCopy(plan, term, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, {}, DVPlan, doc)
            Else
                NewPDFReport.ReportPages.AddPageAgentCopy(plan, term, GDComboAgencyCode.Text, "ABCDEFGJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, {}, DVPlan, doc)

            End If

        End If

        ' Before an existing file is deleted, the viewer is pointed away from it so it is not
        ' still holding the file being replaced. Only then is the new document saved to the same
        ' path.
        If IO.File.Exists(Application.StartupPath & "/ECircular/MBP821.pdf") Then
            AxAcroPDF1.LoadFile("none")
            IO.File.Delete(Application.StartupPath & "/ECircular/MBP821.pdf")
            doc.Save(Application.StartupPath & "/ECircular/MBP821.pdf")
        Else
            doc.Save(Application.StartupPath & "/ECircular/MBP821.pdf")
        End If

        ' Setting src reloads the viewer from the file just saved.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/MBP821.pdf"
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Passes the viewer and the base name MBP821 to the shared save routine.
        Common.SAVEPDF(AxAcroPDF1, "MBP821")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Opens the picture picker panel; Button1 hides it without applying anything.
        SetImage.Visible = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Allimage2()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The chosen picture is copied to the cover before regeneration, so the rebuilt PDF is
        ' produced after the cover image has changed.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        addPDFDoc()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Allimage1()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SetImage.Visible = False
    End Sub

    Private Sub Acopy_CheckedChanged(sender As Object, e As EventArgs) Handles Acopy.CheckedChanged
        ' Each checkbox toggle rebuilds and reloads the whole PDF, not just the affected page.
        addPDFDoc()
    End Sub

    Private Sub Bns_CheckedChanged(sender As Object, e As EventArgs) Handles Bns.CheckedChanged
        addPDFDoc()
    End Sub

    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        ' A new agency selection regenerates the PDF, since the agency text appears on every page.
        addPDFDoc()
    End Sub
    Private Sub Allimage1()
        ' Steps backwards with a floor of 1. For example, 5 becomes 4, 1 stays 1, and the initial
        ' 0 jumps to 1.
        If countImage > 1 Then countImage -= 1 Else countImage = 1
        ' The index-to-image mapping is 1–10 child images, 11–12 whole, 13–14 term, 15–19 money,
        ' 20–34 endowment and 35–47 mix. Allimage2 repeats the same table, so the two must be
        ' changed together.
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
    Private Sub Allimage2()
        ' Steps forward with a ceiling of 47. For example, 46 becomes 47, 47 stays 47, and the
        ' initial 0 becomes 1.
        If countImage <> 47 Then countImage += 1
        ' Same mapping as in Allimage1; any value outside 1–47 leaves the preview unchanged.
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
