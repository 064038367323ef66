' Builds a PDF illustration from three grids that the form copies off MoneyBackWithPension820 when
' it loads, saves it under ECircular and shows it in an embedded Acrobat viewer. addPDFDoc does
' all of the building and reads only the local copies of the grids, so the load step must run
' before any rebuild. The agency combo, the Acopy and Bns boxes and the picture-picker confirm
' button each call addPDFDoc again, so every such change regenerates and overwrites the file. A
' form-level countImage index is shared by the two picker steppers, which move through one fixed
' list of 47 images and write setPic.
Imports Perfect_Agent_Plus.NewPDFReport.ReportPages

Public Class GeneratePresentationMBP820
    Private Sub GeneratePresentationMBP820_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres Panel1 on the assumption that it is 1000 px wide: a form 1400 px wide gives x =
        ' (1400 - 1000) / 2 = 200. The Double from / is converted implicitly to an Integer,
        ' rounding to the nearest value.
        Panel1.Location = New Point((Me.Width - 1000) / 2, 0)
        ' Panel1 is 45 px shorter than the form, and the viewer is another 40 px shorter than the
        ' panel.
        Panel1.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel1.Height - 40

        ' Only these two grids are emptied first; DataGridView1Pen is not cleared, so the copy
        ' below appends to any rows it already holds.
        DVPlan.Rows.Clear()
        DataGridView2.Rows.Clear()

        ' Copies each row by value, cell by cell, from columns 0 to 9. The source grid must have
        ' at least 10 columns and the target must accept 10 values per row.
        Dim DVPen As DataGridView = MoneyBackWithPension820.DataGridView1Pen
        For I As Integer = 0 To DVPen.Rows.Count - 1
            DataGridView1Pen.Rows.Add(DVPen.Item(0, I).Value, DVPen.Item(1, I).Value, DVPen.Item(2, I).Value, DVPen.Item(3, I).Value, DVPen.Item(4, I).Value, DVPen.Item(5, I).Value, DVPen.Item(6, I).Value, DVPen.Item(7, I).Value, DVPen.Item(8, I).Value, DVPen.Item(9, I).Value)
        Next

        ' The same row-by-row copy, with 11 columns (0 to 10).
        Dim DVPIC As DataGridView = MoneyBackWithPension820.DataGridView2
        For I As Integer = 0 To DVPIC.Rows.Count - 1
            DataGridView2.Rows.Add(DVPIC.Item(0, I).Value, DVPIC.Item(1, I).Value, DVPIC.Item(2, I).Value, DVPIC.Item(3, I).Value, DVPIC.Item(4, I).Value, DVPIC.Item(5, I).Value, DVPIC.Item(6, I).Value, DVPIC.Item(7, I).Value, DVPIC.Item(8, I).Value, DVPIC.Item(9, I).Value, DVPIC.Item(10, I).Value)
        Next

        ' The plan grid carries 28 columns (0 to 27); addPDFDoc later reads columns 1, 2, 6, 8,
        ' 11, 22 and 23 from this copy.
        Dim DVPL As DataGridView = MoneyBackWithPension820.DVPlan
        For I As Integer = 0 To DVPL.Rows.Count - 1
            DVPlan.Rows.Add(DVPL.Item(0, I).Value, DVPL.Item(1, I).Value, DVPL.Item(2, I).Value, DVPL.Item(3, I).Value, DVPL.Item(4, I).Value, DVPL.Item(5, I).Value, DVPL.Item(6, I).Value, DVPL.Item(7, I).Value, DVPL.Item(8, I).Value, DVPL.Item(9, I).Value, DVPL.Item(10, I).Value, DVPL.Item(11, I).Value, DVPL.Item(12, I).Value, DVPL.Item(13, I).Value, DVPL.Item(14, I).Value, DVPL.Item(15, I).Value, DVPL.Item(16, I).Value, DVPL.Item(17, I).Value, DVPL.Item(18, I).Value, DVPL.Item(19, I).Value, DVPL.Item(20, I).Value, DVPL.Item(21, I).Value, DVPL.Item(22, I).Value, DVPL.Item(23, I).Value, DVPL.Item(24, I).Value, DVPL.Item(25, I).Value, DVPL.Item(26, I).Value, DVPL.Item(27, I).Value)
        Next
        ' Default pictures for the picker and the cover. countImage still starts at 0, so the
        ' first forward step shows index 1 and not this image, which sits at index 17 in the
        ' picker list.
        setPic.Image = images.PicMoney3.Image
        PicCover.Image = images.PicMoney5.Image
        ' If filling the combo changes its selected index, the SelectedIndexChanged handler below
        ' builds the PDF straight away.
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
    End Sub
    ''' <summary>
    ''' Starts a new PdfDocument on every call and adds pages in a fixed order: the cover, the cash
    ''' flow, the pension cash flow only when its grid has rows, and the agent copy only when Acopy
    ''' is checked. It then replaces the file on disk and points the viewer at it.
    ''' </summary>
    Public Sub addPDFDoc()

        Dim OutputFile As New PdfSharp.Pdf.PdfDocument

        ' Each value is read with .ToString, so a missing row or an empty (Nothing) cell throws
        ' here and no PDF is written.
        Dim LifeAss As String = DVPlan.Item(22, 0).Value.ToString & " " & DVPlan.Item(23, 0).Value.ToString
        Dim IntLifeAss As String = DVPlan.Item(1, 0).Value.ToString

        ' Joins column 2 of the first row with column 2 of the second-to-last row, whereas
        ' PolicyTerm comes from the last row. With 20 rows, these are rows 0, 18 and 19. A grid
        ' with only one row gives index -1 and throws.
        Dim Duratio As String = DVPlan.Item(2, 0).Value.ToString & "/" & DVPlan.Item(2, DVPlan.RowCount - 2).Value.ToString
        Dim PolicyTerm As String = DVPlan.Item(6, DVPlan.RowCount - 1).Value.ToString
        Dim InitialPrem As String = DVPlan.Item(11, 0).Value.ToString

        ' Column 6 of rows 0 and 1 and of the last row, so DataGridView2 needs at least two rows.
        Dim InitSumAss As String = DataGridView2.Item(6, 0).Value.ToString
        Dim InitTotalPrem As String = DataGridView2.Item(6, 1).Value.ToString
        Dim FinalSumAss As String = DataGridView2.Item(6, DataGridView2.RowCount - 1).Value.ToString
        Dim SumAssAge78 As String = DVPlan.Item(8, DVPlan.RowCount - 1).Value.ToString

        ' Column 5 of the first two rows.
        Dim InitSurrVal As String = DataGridView2.Item(5, 0).Value.ToString
        Dim InitLoanVal As String = DataGridView2.Item(5, 1).Value.ToString

        ' Column 9 of the last row of DataGridView2.
        Dim MatVal As String = DataGridView2.Item(9, DataGridView2.RowCount - 1).Value.ToString

        ' The cover page takes these 13 values by position, so the order must not change. The two
        ' literals are passed unchanged in slots 0 and 3.
        Dim PolArray() As String = {"1920", Duratio, PolicyTerm, "Yly", IntLifeAss, LifeAss, InitSumAss, InitTotalPrem, FinalSumAss, SumAssAge78, InitSurrVal, InitLoanVal, MatVal}

        AddPageCoverCP820(GDComboAgencyCode.Text, PolArray, OutputFile)

        ''Add Cash Flow.
        AddPageCashFlow(LifeAss, IntLifeAss, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView2, OutputFile)

        ' Skips the pension cash-flow page when the copied pension grid is empty. Both cash-flow
        ' pages pass the same letter string and column map, and in that map column 0 appears
        ' twice.
        If DataGridView1Pen.RowCount > 0 Then
            AddPageCashFlowPen(LifeAss, IntLifeAss, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView1Pen, OutputFile)
        End If

        If (Acopy.Checked = True) Then
            If (Bns.Checked = True) Then

                AddPageAgentCopy(LifeAss, IntLifeAss, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, {}, DVPlan, OutputFile)
            Else
                AddPageAgentCopy(LifeAss, IntLifeAss, GDComboAgencyCode.Text, "ABCDEFGJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, {}, DVPlan, OutputFile)
            End If
        End If
        ' When an earlier file exists, the viewer is first pointed at another name so that it does
        ' not hold the old file open. The old file is then deleted before the new one is saved
        ' over the same path.
        If System.IO.File.Exists(Application.StartupPath & "/ECircular/MBP820.pdf") = True Then
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/MBP820.pdf")
            OutputFile.Save(Application.StartupPath & "/ECircular/MBP820.pdf")
        Else
            ' Writing the file needs the ECircular folder under the startup path to exist already.
            OutputFile.Save(Application.StartupPath & "/ECircular/MBP820.pdf")
        End If
        ' Setting src reloads the viewer with the file that was just written.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/MBP820.pdf"
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Passes the viewer and the base name MBP820 to the shared save routine.
        Common.SAVEPDF(AxAcroPDF1, "MBP820")
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the picker panel; the cover only changes when Button6 confirms the choice.
        SetImage.Visible = True
    End Sub
    ''' <summary>
    ''' Position in the 47-image picker list. It is 0 before the first step, and Allimage1 and
    ''' Allimage2 keep it within 0 to 47.
    ''' </summary>
    Dim countImage As Integer = 0
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Steps the picker forward; from 0 the first press shows index 1 (PicChil1).
        Allimage2()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Copies the previewed image to the cover, closes the picker and rebuilds the PDF.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        addPDFDoc()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Steps the picker back; it stops at 1.
        Allimage1()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the picker without touching PicCover, so the cover and the PDF stay as they were.
        SetImage.Visible = False
    End Sub
    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so each click rebuilds and rewrites
    ''' the PDF.
    ''' </summary>
    Private Sub Acopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Acopy.CheckedChanged
        addPDFDoc()
    End Sub
    Private Sub Bns_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bns.CheckedChanged
        ' Bns only changes the agent-copy letter string, but the whole document is rebuilt.
        addPDFDoc()
    End Sub
    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        ' The agency code text goes onto every page builder, so a new selection regenerates the
        ' whole file.
        addPDFDoc()
    End Sub
    ''' <summary>
    ''' Steps back one picture. It stops when the index is 1 or below, and a value outside 1..47
    ''' matches no branch, so setPic keeps its image.
    ''' </summary>
    Private Sub Allimage1()
        ' At index 1 the index stays put and PicChil1 is shown again. From the starting 0 the
        ' index also stays put, and no image changes.
        If (countImage <= 1) Then

        Else
            Me.countImage = Me.countImage - 1
        End If
        ' Index-to-image list; it must stay in the same order as the list in Allimage2 so that
        ' both buttons show the same picture for the same index.
        If (countImage = 1) Then
            setPic.Image = images.PicChil1.Image
        ElseIf (countImage = 2) Then
            setPic.Image = images.PicChil2.Image
        ElseIf (countImage = 3) Then
            setPic.Image = images.PicChil3.Image
        ElseIf (countImage = 4) Then
            setPic.Image = images.PicChil4.Image
        ElseIf (countImage = 5) Then
            setPic.Image = images.PicChil5.Image
        ElseIf (countImage = 6) Then
            setPic.Image = images.PicChil6.Image
        ElseIf (countImage = 7) Then
            setPic.Image = images.PicChil7.Image
        ElseIf (countImage = 8) Then
            setPic.Image = images.PicChil8.Image
        ElseIf (countImage = 9) Then
            setPic.Image = images.PicChil9.Image
        ElseIf (countImage = 10) Then
            setPic.Image = images.PicChil10.Image
        ElseIf (countImage = 11) Then
            setPic.Image = images.PicWhole1.Image
        ElseIf (countImage = 12) Then
            setPic.Image = images.PicWhole2.Image
        ElseIf (countImage = 13) Then
            setPic.Image = images.PicTerm1.Image
        ElseIf (countImage = 14) Then
            setPic.Image = images.PicTerm2.Image
        ElseIf (countImage = 15) Then
            setPic.Image = images.PicMoney1.Image
        ElseIf (countImage = 16) Then
            setPic.Image = images.PicMoney2.Image
        ElseIf (countImage = 17) Then
            ' Index 17 is the image that the load step puts in setPic by default.
            setPic.Image = images.PicMoney3.Image
        ElseIf (countImage = 18) Then
            setPic.Image = images.PicMoney4.Image
        ElseIf (countImage = 19) Then
            setPic.Image = images.PicMoney5.Image
        ElseIf (countImage = 20) Then
            setPic.Image = images.PicEndo1.Image
        ElseIf (countImage = 21) Then
            setPic.Image = images.PicEndo2.Image
        ElseIf (countImage = 22) Then
            setPic.Image = images.PicEndo3.Image
        ElseIf (countImage = 23) Then
            setPic.Image = images.PicEndo4.Image
        ElseIf (countImage = 24) Then
            setPic.Image = images.PicEndo5.Image
        ElseIf (countImage = 25) Then
            setPic.Image = images.PicEndo6.Image
        ElseIf (countImage = 26) Then
            setPic.Image = images.PicEndo7.Image
        ElseIf (countImage = 27) Then
            setPic.Image = images.PicEndo8.Image
        ElseIf (countImage = 28) Then
            setPic.Image = images.PicEndo9.Image
        ElseIf (countImage = 29) Then
            setPic.Image = images.PicEndo10.Image
        ElseIf (countImage = 30) Then
            setPic.Image = images.PicEndo11.Image
        ElseIf (countImage = 31) Then
            setPic.Image = images.PicEndo12.Image
        ElseIf (countImage = 32) Then
            setPic.Image = images.PicEndo13.Image
        ElseIf (countImage = 33) Then
            setPic.Image = images.PicEndo14.Image
        ElseIf (countImage = 34) Then
            setPic.Image = images.PicEndo15.Image
        ElseIf (countImage = 35) Then
            setPic.Image = images.PicMix1.Image
        ElseIf (countImage = 36) Then
            setPic.Image = images.PicMix2.Image
        ElseIf (countImage = 37) Then
            setPic.Image = images.PicMix3.Image
        ElseIf (countImage = 38) Then
            setPic.Image = images.PicMix4.Image
        ElseIf (countImage = 39) Then
            setPic.Image = images.PicMix5.Image
        ElseIf (countImage = 40) Then
            setPic.Image = images.PicMix6.Image
        ElseIf (countImage = 41) Then
            setPic.Image = images.PicMix7.Image
        ElseIf (countImage = 42) Then
            setPic.Image = images.PicMix8.Image
        ElseIf (countImage = 43) Then
            setPic.Image = images.PicMix9.Image
        ElseIf (countImage = 44) Then
            setPic.Image = images.PicMix10.Image
        ElseIf (countImage = 45) Then
            setPic.Image = images.PicMix11.Image
        ElseIf (countImage = 46) Then
            setPic.Image = images.PicMix12.Image
        ElseIf (countImage = 47) Then
            setPic.Image = images.PicMix13.Image
        End If
    End Sub
    ''' <summary>
    ''' Moves countImage forward by one, stopping at 47, and shows the image for the new index in
    ''' setPic.
    ''' </summary>
    Private Sub Allimage2()
        ' At 47 the index stays put and PicMix13 is shown again. Adding a picture means raising
        ' this cap and extending both lists.
        If (countImage = 47) Then

        Else
            Me.countImage = Me.countImage + 1
        End If
        ' The same 47 entries in the same order as Allimage1. For example, a press at index 18
        ' gives 19, which shows PicMoney5, the same image the load step puts on the cover.
        If (countImage = 1) Then
            setPic.Image = images.PicChil1.Image
        ElseIf (countImage = 2) Then
            setPic.Image = images.PicChil2.Image
        ElseIf (countImage = 3) Then
            setPic.Image = images.PicChil3.Image
        ElseIf (countImage = 4) Then
            setPic.Image = images.PicChil4.Image
        ElseIf (countImage = 5) Then
            setPic.Image = images.PicChil5.Image
        ElseIf (countImage = 6) Then
            setPic.Image = images.PicChil6.Image
        ElseIf (countImage = 7) Then
            setPic.Image = images.PicChil7.Image
        ElseIf (countImage = 8) Then
            setPic.Image = images.PicChil8.Image
        ElseIf (countImage = 9) Then
            setPic.Image = images.PicChil9.Image
        ElseIf (countImage = 10) Then
            setPic.Image = images.PicChil10.Image
        ElseIf (countImage = 11) Then
            setPic.Image = images.PicWhole1.Image
        ElseIf (countImage = 12) Then
            setPic.Image = images.PicWhole2.Image
        ElseIf (countImage = 13) Then
            setPic.Image = images.PicTerm1.Image
        ElseIf (countImage = 14) Then
            setPic.Image = images.PicTerm2.Image
        ElseIf (countImage = 15) Then
            setPic.Image = images.PicMoney1.Image
        ElseIf (countImage = 16) Then
            setPic.Image = images.PicMoney2.Image
        ElseIf (countImage = 17) Then
            setPic.Image = images.PicMoney3.Image
        ElseIf (countImage = 18) Then
            setPic.Image = images.PicMoney4.Image
        ElseIf (countImage = 19) Then
            ' Index 19 is the form's default cover picture.
            setPic.Image = images.PicMoney5.Image
        ElseIf (countImage = 20) Then
            setPic.Image = images.PicEndo1.Image
        ElseIf (countImage = 21) Then
            setPic.Image = images.PicEndo2.Image
        ElseIf (countImage = 22) Then
            setPic.Image = images.PicEndo3.Image
        ElseIf (countImage = 23) Then
            setPic.Image = images.PicEndo4.Image
        ElseIf (countImage = 24) Then
            setPic.Image = images.PicEndo5.Image
        ElseIf (countImage = 25) Then
            setPic.Image = images.PicEndo6.Image
        ElseIf (countImage = 26) Then
            setPic.Image = images.PicEndo7.Image
        ElseIf (countImage = 27) Then
            setPic.Image = images.PicEndo8.Image
        ElseIf (countImage = 28) Then
            setPic.Image = images.PicEndo9.Image
        ElseIf (countImage = 29) Then
            setPic.Image = images.PicEndo10.Image
        ElseIf (countImage = 30) Then
            setPic.Image = images.PicEndo11.Image
        ElseIf (countImage = 31) Then
            setPic.Image = images.PicEndo12.Image
        ElseIf (countImage = 32) Then
            setPic.Image = images.PicEndo13.Image
        ElseIf (countImage = 33) Then
            setPic.Image = images.PicEndo14.Image
        ElseIf (countImage = 34) Then
            setPic.Image = images.PicEndo15.Image
        ElseIf (countImage = 35) Then
            setPic.Image = images.PicMix1.Image
        ElseIf (countImage = 36) Then
            setPic.Image = images.PicMix2.Image
        ElseIf (countImage = 37) Then
            setPic.Image = images.PicMix3.Image
        ElseIf (countImage = 38) Then
            setPic.Image = images.PicMix4.Image
        ElseIf (countImage = 39) Then
            setPic.Image = images.PicMix5.Image
        ElseIf (countImage = 40) Then
            setPic.Image = images.PicMix6.Image
        ElseIf (countImage = 41) Then
            setPic.Image = images.PicMix7.Image
        ElseIf (countImage = 42) Then
            setPic.Image = images.PicMix8.Image
        ElseIf (countImage = 43) Then
            setPic.Image = images.PicMix9.Image
        ElseIf (countImage = 44) Then
            setPic.Image = images.PicMix10.Image
        ElseIf (countImage = 45) Then
            setPic.Image = images.PicMix11.Image
        ElseIf (countImage = 46) Then
            setPic.Image = images.PicMix12.Image
        ElseIf (countImage = 47) Then
            ' The last entry, reached at the cap of 47.
            setPic.Image = images.PicMix13.Image
        End If
    End Sub
End Class
