' Copies the illustration rows and plan rows from the Varishthbimayozna form's grids into this
' form's own grids on load, then turns them into a PDF through NewPDFReport.ReportPages and shows
' it in the embedded Acrobat viewer. addPDFDoc is the single build path: it reads fixed cells from
' row 0 of DVPlan and from the first, second and last rows of DataGridView1, adds a cover page, a
' cash-flow page and, when requested, an agent-copy page, then saves to ECircular/Sgl828.pdf under
' the startup folder and points the viewer at that file. Any change to the Acopy, Bns or SurVal
' checkboxes or to the agency combo rebuilds and overwrites the file. A separate image picker
' steps countImage through 47 images held on the images form, and applying a choice copies it to
' PicCover and rebuilds.
Imports System.IO
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Security.AccessControl
Imports Perfect_Agent_Plus.Common

Public Class GeneratePresentations828
    ''' <summary>
    ''' Position of the picker in its 47-image sequence, kept between 1 and 47 once a step button is
    ''' used; it starts at 0, which matches no image, so the picker keeps the image set on load
    ''' until the first step.
    ''' </summary>
    Dim countImage As Integer = 0

    Private Sub GeneratePresentations828_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres Panel1 for a 1000-pixel-wide layout, e.g. a 1400-wide form gives x = 200; "/"
        ' yields a Double that is rounded when it is converted to the Integer coordinate.
        Panel1.Location = New Point((Me.Width - 1000) / 2, 0)
        ' Panel and viewer heights follow the form height, leaving fixed margins of 45 and 40
        ' pixels.
        Panel1.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel1.Height - 40


        ' Both grids are cleared first so that loading the form again does not append duplicate
        ' rows.
        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()

        With Varishthbimayozna.DataGridView1

            ' Copies the first 10 cells (columns 0 to 9) of each source row; this grid needs at
            ' least 10 columns in the same order, because addPDFDoc and the cash-flow page read
            ' them by index.
            For j As Integer = 0 To .Rows.Count - 1
                DataGridView1.Rows.Add(.Item(0, j).Value, .Item(1, j).Value, .Item(2, j).Value, .Item(3, j).Value, .Item(4, j).Value, .Item(5, j).Value, .Item(6, j).Value, .Item(7, j).Value, .Item(8, j).Value, .Item(9, j).Value)

            Next

        End With

        With Varishthbimayozna.DVPlan

            For j As Integer = 0 To .Rows.Count - 1

                ' Copies 28 cells (columns 0 to 27) per row; addPDFDoc reads columns up to 25 and
                ' the agent-copy page is given columns up to 21.
                DVPlan.Rows.Add(.Item(0, j).Value, .Item(1, j).Value, .Item(2, j).Value, .Item(3, j).Value, .Item(4, j).Value, .Item(5, j).Value, .Item(6, j).Value, .Item(7, j).Value, .Item(8, j).Value, .Item(9, j).Value, .Item(10, j).Value, .Item(11, j).Value, .Item(12, j).Value, .Item(13, j).Value, .Item(14, j).Value, .Item(15, j).Value, .Item(16, j).Value, .Item(17, j).Value, .Item(18, j).Value, .Item(19, j).Value, .Item(20, j).Value, .Item(21, j).Value, .Item(22, j).Value, .Item(23, j).Value, .Item(24, j).Value, .Item(25, j).Value, .Item(26, j).Value, .Item(27, j).Value)

            Next
        End With

        ' The picker starts on PicWhole2 while the cover starts on PicWhole1, so the two differ
        ' until Button6 applies a choice.
        setPic.Image = images.PicWhole2.Image
        PicCover.Image = images.PicWhole1.Image

        ' Runs after both grids are filled, so if filling the combo raises SelectedIndexChanged,
        ' the addPDFDoc call it triggers finds rows to read.
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
    End Sub

    ''' <summary>
    ''' Needs DVPlan to have at least one row and DataGridView1 at least two, with every cell read
    ''' below non-empty; calling ToString on a missing value throws, and with a single illustration
    ''' row Item(6, 1) is out of range.
    ''' </summary>
    Sub addPDFDoc()
        Dim pdfdoc As PdfDocument = New PdfDocument
        Dim filename As String

        Dim name, Plan, term, ppt, age, MoneyBackOpton As String

        Dim Finalbonus As String

        Dim Term_1, term_2, term_3 As String

        Dim Feta() As String

        Dim PenDur, PenAmount, PenMode As String
        ' Age text joins columns 22 and 23 of the first plan row with a space.
        age = DVPlan.Item(22, 0).Value.ToString & " " & DVPlan.Item(23, 0).Value.ToString
        name = DVPlan.Item(1, 0).Value.ToString
        Plan = DVPlan.Item(0, 0).Value.ToString
        term = DVPlan.Item(2, 0).Value.ToString
        ppt = DVPlan.Item(6, 0).Value.ToString
        MoneyBackOpton = DVPlan.Item(11, 0).Value.ToString

        ' Column 6 is taken from the first, second and last illustration rows; with exactly two
        ' rows term_2 and term_3 read the same cell.
        Term_1 = DataGridView1.Item(6, 0).Value.ToString
        term_2 = DataGridView1.Item(6, 1).Value.ToString
        term_3 = DataGridView1.Item(6, DataGridView1.RowCount - 1).Value.ToString

        PenAmount = DVPlan.Item(8, 0).Value.ToString
        ' Column 5 supplies two different values depending on the row: row 0 gives PenDur and row
        ' 1 gives PenMode.
        PenDur = DataGridView1.Item(5, 0).Value.ToString
        PenMode = DataGridView1.Item(5, 1).Value.ToString
        ' Column 9 of the last illustration row is the only value here taken from the end of the
        ' table.
        Finalbonus = DataGridView1.Item(9, DataGridView1.RowCount - 1).Value.ToString

        Feta = RetAnnuityOp(DVPlan.Item(25, 0).Value)

        ' The order of this array is positional: AddPageCover828 receives Plan at index 0 through
        ' Finalbonus at index 12, so reordering it moves values to other places on the cover.
        Dim arrdisplay() As String =
            {Plan,
             term,
             ppt,
             MoneyBackOpton,
             name,
             age,
             Term_1,
             term_2,
             term_3,
             PenAmount,
             PenDur,
             PenMode,
             Finalbonus}
        Dim arrPlan() As String
        ' Arrays are reference types, so arrPlan points at the same array as arrdisplay rather
        ' than a copy.
        arrPlan = arrdisplay
        NewPDFReport.ReportPages.AddPageCover828(GDComboAgencyCode.Text, arrPlan, pdfdoc)

        ' The two calls differ only in the layout string, which has one extra letter when SurVal
        ' is checked; the column list is the same in both and names column 0 twice.
        If SurVal.Checked = True Then

            NewPDFReport.ReportPages.AddPageCashFlow(age, name, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView1, pdfdoc)
        Else
            NewPDFReport.ReportPages.AddPageCashFlow(age, name, GDComboAgencyCode.Text, "YARIPTNLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView1, pdfdoc)
        End If

        ' An empty rider array is passed, so the agent-copy page gets no rider plans from this
        ' form.
        Dim arrRiderPlan0() As String = {}


        ' The agent-copy page is added only when Acopy is checked; otherwise the document ends
        ' after the cash-flow page.
        If Acopy.Checked = True Then
            'Agents Copy

            If Bns.Checked = True Then

                ' The index list picks DVPlan columns by position for the agent-copy page, so it
                ' depends on the 28-column order copied in on load.
                NewPDFReport.ReportPages.AddPageAgentCopy828(age, name, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO",
                                     {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19},
                                              arrRiderPlan0, DVPlan, pdfdoc)

            Else

                NewPDFReport.ReportPages.AddPageAgentCopy828(age, name, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO",
                                    {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, arrRiderPlan0, DVPlan, pdfdoc)

            End If

        End If
        ' The output path is fixed, so every rebuild replaces the previous file; the ECircular
        ' folder must already exist under the startup path, since neither branch creates it.
        filename = Application.StartupPath + "/ECircular/Sgl828.pdf"

        ' An existing file is deleted before saving, so the new document always goes to a fresh
        ' file at the same path.
        If (File.Exists(filename)) Then
            File.Delete(filename)

            pdfdoc.Save(Application.StartupPath + "/ECircular/Sgl828.pdf")
        Else
            pdfdoc.Save(Application.StartupPath + "/ECircular/Sgl828.pdf")
        End If

        ' Assigning src after the save makes the viewer load the newly written document.
        AxAcroPDF1.src = Application.StartupPath + "/ECircular/Sgl828.pdf"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Hands the viewer and the base name "Sgl828" to the shared SAVEPDF routine.
        SAVEPDF(AxAcroPDF1, "Sgl828")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the image picker panel without changing the cover.
        SetImage.Visible = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Steps the picker forward one image.
        Allimage2()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Applies the picked image as the cover, closes the picker, then rebuilds the PDF and
        ' refreshes the viewer.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        addPDFDoc()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Steps the picker back one image.
        Allimage1()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the picker and discards the choice; PicCover keeps its previous image.
        SetImage.Visible = False
    End Sub
    ''' <summary>
    ''' Steps countImage back but never below 1, e.g. 5 becomes 4 and shows PicChil4, while 1 stays
    ''' 1; at the starting value 0 nothing decrements or matches, so the image is unchanged.
    ''' </summary>
    Private Sub Allimage1()
        If countImage <= 1 Then

        Else
            countImage = countImage - 1
        End If
        ' Index table: 1 to 10 are PicChil, 11 and 12 PicWhole, 13 and 14 PicTerm, 15 to 19
        ' PicMoney, 20 to 34 PicEndo and 35 to 47 PicMix; it must stay identical to the table in
        ' Allimage2.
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
    ''' Steps countImage forward and stops at 47; from the starting 0 the first step goes to 1 and
    ''' shows PicChil1, not the image after the PicWhole2 that the picker opened with.
    ''' </summary>
    Private Sub Allimage2()
        If countImage = 47 Then

        Else

            countImage = countImage + 1
        End If
        ' Same index-to-image table as Allimage1, so both directions show the same image for a
        ' given countImage.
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
    ''' Each toggle rebuilds the whole document from the grids and overwrites Sgl828.pdf, so the
    ''' viewer always reflects the current checkbox and agency settings.
    ''' </summary>
    Private Sub Acopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Acopy.CheckedChanged
        addPDFDoc()
    End Sub

    Private Sub Bns_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bns.CheckedChanged
        addPDFDoc()
    End Sub

    Private Sub SurVal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SurVal.CheckedChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' A new agency code is stamped on every page, so the document is rebuilt with the combo's
    ''' current Text.
    ''' </summary>
    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        addPDFDoc()
    End Sub

    Private Sub GeneratePresentations828_Load_1(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub
End Class
