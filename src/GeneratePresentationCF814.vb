' Copies two plan grids from the ChildPlan814 form into this form's own grids when it loads,
' builds a PdfSharp document from chosen cells of those grids, and shows it in an Acrobat ActiveX
' viewer. addPDFDoc is the one rendering path, and it runs again whenever the agent-copy checkbox,
' the Bns checkbox or the agency code changes, or when a browsed picture is confirmed. A shared
' counter, countImage, drives a picture browser that steps through 47 images from the images form.
' Each render overwrites one fixed file under the application's startup folder.
Imports System.Drawing.Imaging
Imports AxAcroPDFLib
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.PerFectNew
Public Class GeneratePresentationCF814
    Private Sub GeneratePresentationCF814_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres Panel1 as if it were 1000 pixels wide. For example, a form 1400 wide gives x =
        ' 200. The division gives a Double, which is rounded to Integer, so 1401 gives 200.5,
        ' which rounds to even and becomes 200.
        Panel1.Location = New System.Drawing.Point((Me.Width - 1000) / 2, 0)
        Panel1.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel1.Height - 40
        ' Both target grids are emptied first, so reloading the form does not append duplicate
        ' rows.
        DVPlan.Rows.Clear()
        DataGridView2.Rows.Clear()
        ' Copies columns 0 to 11 of the source grid in order, so DataGridView2 needs at least 12
        ' columns. Rows.Count includes the uncommitted new row when the source allows adding rows,
        ' and that row is then copied with empty values.
        Dim DVPlanChild As DataGridView = ChildPlan814.DataGridView2
        For Row As Integer = 0 To DVPlanChild.Rows.Count - 1
            DataGridView2.Rows.Add(DVPlanChild.Item(0, Row).Value, DVPlanChild.Item(1, Row).Value, DVPlanChild.Item(2, Row).Value, DVPlanChild.Item(3, Row).Value, DVPlanChild.Item(4, Row).Value, DVPlanChild.Item(5, Row).Value, DVPlanChild.Item(6, Row).Value, DVPlanChild.Item(7, Row).Value, DVPlanChild.Item(8, Row).Value, DVPlanChild.Item(9, Row).Value, DVPlanChild.Item(10, Row).Value, DVPlanChild.Item(11, Row).Value)
        Next
        ' Copies the same way, but with 28 columns (0 to 27), into DVPlan.
        DVPlanChild = ChildPlan814.DVPlan
        For Row As Integer = 0 To DVPlanChild.Rows.Count - 1
            DVPlan.Rows.Add(DVPlanChild.Item(0, Row).Value, DVPlanChild.Item(1, Row).Value, DVPlanChild.Item(2, Row).Value, DVPlanChild.Item(3, Row).Value, DVPlanChild.Item(4, Row).Value, DVPlanChild.Item(5, Row).Value, DVPlanChild.Item(6, Row).Value, DVPlanChild.Item(7, Row).Value, DVPlanChild.Item(8, Row).Value, DVPlanChild.Item(9, Row).Value, DVPlanChild.Item(10, Row).Value, DVPlanChild.Item(11, Row).Value, DVPlanChild.Item(12, Row).Value, DVPlanChild.Item(13, Row).Value, DVPlanChild.Item(14, Row).Value, DVPlanChild.Item(15, Row).Value, DVPlanChild.Item(16, Row).Value, DVPlanChild.Item(17, Row).Value, DVPlanChild.Item(18, Row).Value, DVPlanChild.Item(19, Row).Value, DVPlanChild.Item(20, Row).Value, DVPlanChild.Item(21, Row).Value, DVPlanChild.Item(22, Row).Value, DVPlanChild.Item(23, Row).Value, DVPlanChild.Item(24, Row).Value, DVPlanChild.Item(25, Row).Value, DVPlanChild.Item(26, Row).Value, DVPlanChild.Item(27, Row).Value)
        Next
        ' setPic starts on PicChil4 while countImage is still 0. The first forward step therefore
        ' moves to index 1 (PicChil1), not to 5.
        setPic.Image = images.PicChil4.Image
        PicCover.Image = images.PicChil2.Image
        ' Runs after both grids are filled, because a selection change on GDComboAgencyCode
        ' triggers addPDFDoc, which reads those grids.
        Module12.FillAgeents(GDComboAgencyCode)
    End Sub
    ''' <summary>
    ''' A zero-size rectangle with the TopLeft format places the text's top-left corner at (X, Y)
    ''' without wrapping it in a box.
    ''' </summary>
    Sub AdSt(ByRef gfx As XGraphics, ByVal stg As String, a As XFont, ByVal X As Integer, ByVal Y As Integer)
        gfx.DrawString(stg, a, XBrushes.Black, New XRect(X, Y, 0, 0), XStringFormats.TopLeft)
    End Sub
    ''' <summary>
    ''' Builds a new document on every call. The grids must already hold data: DVPlan needs at least
    ''' two rows and DataGridView2 needs at least two rows, or the index lookups below fail. An
    ''' empty cell's Value makes ToString throw.
    ''' </summary>
    Sub addPDFDoc()
        Dim doc As New PdfSharp.Pdf.PdfDocument
        Dim PPT, NorMatury, AccMatury, Age, Mode, Sex As String
        Dim PenMatury1, PenMatury2, PenMatury3, PenMatury4, PenMatury5, PenMatury6 As String

        ' Age joins columns 22 and 23 of the first row with a space.
        Age = DVPlan.Item(22, 0).Value.ToString & " " & DVPlan.Item(23, 0).Value.ToString
        Sex = DVPlan.Item(1, 0).Value.ToString
        ' PPT pairs column 2 of the first row with column 2 of the second-to-last row. For
        ' example, "1" and "20" give "1/20". Maturity, on the next line, is read from the last row
        ' instead.
        PPT = DVPlan.Item(2, 0).Value.ToString & "/" & DVPlan.Item(2, DVPlan.RowCount - 2).Value.ToString
        NorMatury = DVPlan.Item(6, DVPlan.RowCount - 1).Value.ToString
        Mode = DVPlan.Item(11, 0).Value.ToString
        ' PenMatury1 to 3 come from column 7 of rows 0, 1 and the last row. Values 4 and 5 come
        ' from column 6 of rows 0 and 1, and value 6 comes from column 10 of the last row.
        PenMatury1 = DataGridView2.Item(7, 0).Value.ToString
        PenMatury2 = DataGridView2.Item(7, 1).Value.ToString
        PenMatury3 = DataGridView2.Item(7, DataGridView2.RowCount - 1).Value.ToString
        AccMatury = DVPlan.Item(8, DVPlan.RowCount - 1).Value.ToString
        PenMatury4 = DataGridView2.Item(6, 0).Value.ToString
        PenMatury5 = DataGridView2.Item(6, 1).Value.ToString
        PenMatury6 = DataGridView2.Item(10, DataGridView2.RowCount - 1).Value.ToString

        ' AddPageCoverCP814 reads this array by position, so the order of entries must not change.
        Dim CP814Data() As String = New String() {"914", PPT, NorMatury, "Yly", Sex, Age, PenMatury1, PenMatury2, PenMatury3, AccMatury, PenMatury4, PenMatury5, PenMatury6}
        NewPDFReport.ReportPages.AddPageCoverCP814(GDComboAgencyCode.Text, CP814Data, doc)
        ' The cash-flow page takes DataGridView2 columns 0 to 11, together with the same age, sex
        ' and agency text used on the cover.
        NewPDFReport.ReportPages.AddPageCashFlow(Age, Sex, GDComboAgencyCode.Text, "YACRIPTNSLM", New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, DataGridView2, doc)
        ' The agent-copy page is added only when Acopy is checked. The two calls use the same
        ' DVPlan column list and differ only in the letter string: the one used when Bns is
        ' checked also contains H and I.
        If Acopy.Checked Then
            If Bns.Checked Then
                NewPDFReport.ReportPages.AddPageAgentCopy(Age, Sex, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", New Integer() {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, New String() {}, DVPlan, doc)
            Else
                NewPDFReport.ReportPages.AddPageAgentCopy(Age, Sex, GDComboAgencyCode.Text, "ABCDEFGJKLMNO", New Integer() {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, New String() {}, DVPlan, doc)
            End If
        End If
        ' Before the old file is deleted, the viewer is pointed at another path so it releases the
        ' file it is showing. The new document is then saved under the same name.
        If System.IO.File.Exists(Application.StartupPath & "/ECircular/CF814.pdf") Then
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/CF814.pdf")
            doc.Save(System.Windows.Forms.Application.StartupPath & "/ECircular/CF814.pdf")
        Else
            doc.Save(System.Windows.Forms.Application.StartupPath & "/ECircular/CF814.pdf")
        End If

        ' Setting src makes the viewer load the file that was just written.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/CF814.pdf"
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Hands the viewer and the base name "CF814" to Common.SAVEPDF.
        Common.SAVEPDF(AxAcroPDF1, "CF814")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Opens the picture-chooser panel. Button4 and Button5 step through pictures, Button6
        ' confirms, and Button1 closes without applying.
        SetImage.Visible = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Allimage2()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Copies the browsed picture into PicCover before hiding the chooser, then rebuilds the
        ' PDF.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        Call addPDFDoc()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Allimage1()
    End Sub
    ''' <summary>
    ''' Browser position shared by Allimage1 and Allimage2. It starts at 0, which matches no
    ''' picture, and stays within 1 to 47 once it has been moved.
    ''' </summary>
    Dim countImage As Integer = 0
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SetImage.Visible = False
    End Sub

    ''' <summary>
    ''' Every option change rebuilds the whole document. A Bns change also rebuilds it when Acopy is
    ''' unchecked, even though only the agent-copy page uses Bns.
    ''' </summary>
    Private Sub Acopy_CheckedChanged(sender As Object, e As EventArgs) Handles Acopy.CheckedChanged
        addPDFDoc()
    End Sub

    Private Sub Bns_CheckedChanged(sender As Object, e As EventArgs) Handles Bns.CheckedChanged
        addPDFDoc()
    End Sub
    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Steps back one picture but never below 1. For example, 5 becomes 4 and shows PicChil4, while
    ''' 1 stays 1. At 0 the counter is left alone, no branch matches, and setPic keeps its current
    ''' image.
    ''' </summary>
    Private Sub Allimage1()
        If countImage <= 1 Then
        Else
            countImage = countImage - 1
        End If
        ' Index-to-picture table: 1 to 10 are Chil, 11 to 12 Whole, 13 to 14 Term, 15 to 19 Money,
        ' 20 to 34 Endo, and 35 to 47 Mix. Allimage2 repeats the same table, so any change must be
        ' made in both.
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
    ''' Steps forward one picture but never past 47. For example, 0 becomes 1 and shows PicChil1,
    ''' while 47 stays 47 and shows PicMix13 again.
    ''' </summary>
    Private Sub Allimage2()
        If countImage = 47 Then
        Else
            countImage = countImage + 1
        End If
        ' Same table as in Allimage1. Adding a picture here also means raising the limit of 47 in
        ' both methods.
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
