' Copies the plan grids from ChildPlan815 into this form's own grids and builds a PDF from them
' with PdfSharp. The PDF holds a cover page, a cash-flow page and, if Acopy is checked, an
' agent-copy page. It is saved to ECircular/CF815.pdf under the startup folder and shown in the
' embedded Acrobat viewer. addPDFDoc rebuilds the whole document whenever the agency code, Acopy
' or Bns changes, or when a cover image is applied. Allimage1 and Allimage2 share countImage to
' step back and forth through a fixed list of 47 pictures for the cover choice.
Imports System.IO
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common
Public Class GeneratePresentationCF815
    ''' <summary>
    ''' Position in the 47-image list used by Allimage1 and Allimage2. It starts at 0, which matches
    ''' no image, so the first forward click lands on 1.
    ''' </summary>
    Dim countImage As Integer = 0

    Private Sub GeneratePresentationCF815_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres Panel1 as if it were 1000 pixels wide. For example, a form width of 1400 gives
        ' an X of (1400 - 1000) / 2 = 200.
        Panel1.Location = New Point(((Me.Width - 1000) / 2), 0)
        Panel1.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel1.Height - 40
        ' Clearing first means loading the form again does not stack a second copy of the rows.
        DVPlan.Rows.Clear()
        DataGridView2.Rows.Clear()

        ' Copies 12 columns (0 to 11) of every row, so this grid needs at least 12 columns in the
        ' same order as the source grid.
        With ChildPlan815.DataGridView2
            For i As Integer = 0 To .Rows.Count - 1
                DataGridView2.Rows.Add(.Item(0, i).Value, .Item(1, i).Value, .Item(2, i).Value, .Item(3, i).Value, .Item(4, i).Value, .Item(5, i).Value, _
            .Item(6, i).Value, .Item(7, i).Value, .Item(8, i).Value, .Item(9, i).Value, .Item(10, i).Value, .Item(11, i).Value)
            Next
        End With

        ' Copies 28 columns (0 to 27) per row. addPDFDoc later reads columns 1, 2, 6, 8, 11, 22
        ' and 23 from this copy.
        With ChildPlan815.DVPlan
            For i As Integer = 0 To .Rows.Count - 1
                DVPlan.Rows.Add(.Item(0, i).Value, .Item(1, i).Value, .Item(2, i).Value, .Item(3, i).Value, .Item(4, i).Value, .Item(5, i).Value, _
            .Item(6, i).Value, .Item(7, i).Value, .Item(8, i).Value, .Item(9, i).Value, .Item(10, i).Value, .Item(11, i).Value, .Item(12, i).Value, .Item(13, i).Value, .Item(14, i).Value, _
            .Item(15, i).Value, .Item(16, i).Value, .Item(17, i).Value, .Item(18, i).Value, .Item(19, i).Value, .Item(20, i).Value, .Item(21, i).Value, _
            .Item(22, i).Value, .Item(23, i).Value, .Item(24, i).Value, .Item(25, i).Value, .Item(26, i).Value, .Item(27, i).Value)
            Next
        End With

        ' The preview starts on PicChil5 while countImage is still 0, so the first Next click
        ' shows PicChil1, not PicChil6.
        setPic.Image = images.PicChil5.Image
        PicCover.Image = images.PicChil3.Image
        ' Filling runs after both grids are copied. If it changes the selected index, the
        ' SelectedIndexChanged handler calls addPDFDoc, and that needs the grids to be filled
        ' already.
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
    End Sub

    ''' <summary>
    ''' Draws black text anchored at its top-left corner at (X, Y). The zero-size rectangle with
    ''' TopLeft format makes the point the anchor rather than a box to fit into.
    ''' </summary>
    Sub AdSt(ByRef gfx As XGraphics, ByVal stg As String, ByVal a As XFont, ByVal X As Integer, ByVal Y As Integer)
        gfx.DrawString(stg, a, XBrushes.Black, New XRect(X, Y, 0, 0), XStringFormats.TopLeft)
    End Sub

    ''' <summary>
    ''' Builds a new PdfDocument on every call and replaces the file on disk, so repeated calls
    ''' never add pages to an earlier result.
    ''' </summary>
    Sub addPDFDoc()
        Dim d As New PdfDocument
        Dim Covers() As String
        Dim pTerm As String, pAge As String, pdtPatFrom As String, pdtPaidUpto As String
        Dim tPaidUpto As String, tdtPatFrom As String, tdtPaidUpto As String, PPT As String
        Dim crds As String, tAge As String, ctitle As String, cPlanName As String

        ' Each cell read here calls ToString on its Value, so an empty cell or a grid without
        ' enough rows throws before anything is written.
        cPlanName = DVPlan.Item(22, 0).Value.ToString + " " + DVPlan.Item(23, 0).Value.ToString
        ctitle = DVPlan.Item(1, 0).Value.ToString
        ' Joins column 2 of the first row and the second-to-last row with a slash, so values 10
        ' and 25 give "10/25". DVPlan therefore needs at least two rows, while the neighbouring
        ' reads use the last row.
        pTerm = DVPlan.Item(2, 0).Value.ToString + "/" + DVPlan.Item(2, DVPlan.RowCount - 2).Value.ToString
        pAge = DVPlan.Item(6, DVPlan.RowCount - 1).Value.ToString
        PPT = DVPlan.Item(11, 0).Value.ToString
        ' Values come from DataGridView2 rows 0, 1 and the last row, so that grid also needs at
        ' least two rows.
        tAge = DataGridView2.Item(7, 0).Value.ToString
        tdtPatFrom = DataGridView2.Item(7, 1).Value.ToString
        tdtPaidUpto = DataGridView2.Item(7, DataGridView2.RowCount - 1).Value.ToString
        pdtPaidUpto = DVPlan.Item(8, DVPlan.RowCount - 1).Value.ToString
        crds = DataGridView2.Item(6, 0).Value.ToString
        pdtPatFrom = DataGridView2.Item(6, 1).Value.ToString
        tPaidUpto = DataGridView2.Item(10, DataGridView2.RowCount - 1).Value.ToString
        ' A positional array for the cover page, with the fixed literals "915" and "Yly" among the
        ' grid values. Reordering or inserting entries shifts every later position the receiver
        ' sees.
        Covers = {"915", pTerm, pAge, "Yly", ctitle, cPlanName, tAge, tdtPatFrom, tdtPaidUpto, pdtPaidUpto, crds, pdtPatFrom, tPaidUpto}
        NewPDFReport.ReportPages.AddPageCoverCP815(GDComboAgencyCode.Text, Covers, d)
        ' The index list passes all 12 copied columns of DataGridView2 in their grid order,
        ' together with the letter string.
        NewPDFReport.ReportPages.AddPageCashFlow(cPlanName, ctitle, GDComboAgencyCode.Text, "YACRIPTNSLM", {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}, DataGridView2, d)

        ' The agent-copy page is added only when Acopy is checked. The two branches differ only in
        ' the letter string chosen by Bns, and the column index list is identical.
        If Acopy.Checked Then
            If Bns.Checked Then
                NewPDFReport.ReportPages.AddPageAgentCopy(cPlanName, ctitle, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19},
                                            New String() {}, DVPlan, d)
            Else
                NewPDFReport.ReportPages.AddPageAgentCopy(cPlanName, ctitle, GDComboAgencyCode.Text, "ABCDEFGJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19},
                                           New String() {}, DVPlan, d)
            End If
        End If
        ' The viewer is first pointed away from the current file, so it is no longer showing
        ' CF815.pdf when that file is deleted and rewritten at the same path.
        If System.IO.File.Exists(Application.StartupPath + "/ECircular/CF815.pdf") Then
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath + "/ECircular/CF815.pdf")
            d.Save(Application.StartupPath + "/ECircular/CF815.pdf")
        Else
            ' On a first run the file does not exist yet, so it is simply saved. The ECircular
            ' folder must already exist for Save to succeed.
            d.Save(Application.StartupPath + "/ECircular/CF815.pdf")
        End If
        ' Setting src makes the viewer load the newly written file.
        AxAcroPDF1.src = Application.StartupPath + "/ECircular/CF815.pdf"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Hands the viewer and the base name "CF815" to SAVEPDF, which exports whatever the viewer
        ' currently shows.
        SAVEPDF(AxAcroPDF1, "CF815")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the image chooser panel. Its Next and Previous buttons move through the list, and
        ' Button6 applies the choice.
        SetImage.Visible = True
    End Sub

    ''' <summary>
    ''' Steps forward one image, stopping at 47.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Allimage2()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Copies the previewed image onto PicCover, hides the chooser and rebuilds the PDF.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Steps back one image, stopping at 1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Allimage1()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hides the chooser without touching PicCover, so the previewed image is discarded.
        SetImage.Visible = False
    End Sub

    Private Sub Acopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Acopy.CheckedChanged
        ' Checking or unchecking the agent copy rebuilds and rewrites the PDF at once.
        addPDFDoc()
    End Sub

    Private Sub Bns_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bns.CheckedChanged
        ' Bns only matters when Acopy is checked, but the PDF is rebuilt either way.
        addPDFDoc()
    End Sub

    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        ' Each agency change writes a new PDF, so the agency code passed to every page stays
        ' current.
        addPDFDoc()
    End Sub

    Private Sub Allimage1()
        ' Decrements only above 1, so 1 stays 1. At 0 nothing changes and no branch below matches,
        ' which leaves setPic as it was. For example, 5 becomes 4 and shows PicChil4.
        If (countImage <= 1) Then

        Else
            countImage = countImage - 1
        End If

        ' The fixed list is 1-10 PicChil, 11-12 PicWhole, 13-14 PicTerm, 15-19 PicMoney, 20-34
        ' PicEndo and 35-47 PicMix. It must match the same table in Allimage2.
        If (countImage = 1) Then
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
        ' Increments only below 47, so repeated clicks at the end keep showing PicMix13. From the
        ' starting 0 the first click gives 1.
        If (countImage = 47) Then
        Else
            countImage = countImage + 1
        End If

        ' This is the same table as in Allimage1, so any edit to the order or count of images has
        ' to be made in both places.
        If (countImage = 1) Then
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
            ' Entry 47 is the last one and matches the upper stop in Allimage2. Adding an image
            ' means raising that limit and extending both tables.
            setPic.Image = images.PicMix13.Image
        End If
    End Sub


End Class
