' Copies three grids from the P850 form into this form's own grids when the form loads. It then
' builds a PDF presentation with PdfSharp through the NewPDFReport.ReportPages helpers, saves it
' to a fixed file under the application folder and shows it in the AxAcroPDF viewer. addPDFDoc
' runs again, and overwrites that file, whenever a checkbox or the agency code changes or a cover
' image is applied. A shared counter, countImage, steps back and forth through a fixed list of 47
' picture boxes so a cover image can be picked. A separate button checks the plan's sum assured
' values and opens one of two forms.
Imports System.IO
Imports Perfect_Agent_Plus.Common

Public Class GeneratePresentation850

    Private Sub GeneratePresentation850_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres Panel1 on the assumption that it is 1000 pixels wide: a 1400-pixel-wide form
        ' gives x = (1400 - 1000) / 2 = 200. The division yields a Double that is implicitly
        ' converted to Integer, and a form narrower than 1000 pixels gives a negative x.
        Panel1.Location = New Point(((Me.Width - 1000) / 2), 0)
        Panel1.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel1.Height - 40

        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()

        Dim tempDataGridView As DataGridView

        ' Reads from the grids of the P850 form. Each cell value is added by index, so the source
        ' grids need at least 10 columns here and 28 for the plan grid.
        tempDataGridView = P850.DataGridView1

        For i As Integer = 0 To tempDataGridView.Rows.Count - 1 Step 1
            ' Copies columns 0 to 9 of each source row into a new row, in the same order.
            DataGridView1.Rows.Add(tempDataGridView.Item(0, i).Value, tempDataGridView.Item(1, i).Value, tempDataGridView.Item(2, i).Value, tempDataGridView.Item(3, i).Value, tempDataGridView.Item(4, i).Value, tempDataGridView.Item(5, i).Value, tempDataGridView.Item(6, i).Value, tempDataGridView.Item(7, i).Value, tempDataGridView.Item(8, i).Value, tempDataGridView.Item(9, i).Value)
        Next

        tempDataGridView = P850.DataGridView1Pen

        For i As Integer = 0 To tempDataGridView.Rows.Count - 1 Step 1
            DataGridView1Pen.Rows.Add(tempDataGridView.Item(0, i).Value, tempDataGridView.Item(1, i).Value, tempDataGridView.Item(2, i).Value, tempDataGridView.Item(3, i).Value, tempDataGridView.Item(4, i).Value, tempDataGridView.Item(5, i).Value, tempDataGridView.Item(6, i).Value, tempDataGridView.Item(7, i).Value, tempDataGridView.Item(8, i).Value, tempDataGridView.Item(9, i).Value)
        Next


        tempDataGridView = P850.DVPlan

        For i As Integer = 0 To tempDataGridView.Rows.Count - 1 Step 1
            ' Copies columns 0 to 27. addPDFDoc later reads indexes up to 25 of row 0, and
            ' btnwhatHappensif reads columns 0, 6 and 8.
            DVPlan.Rows.Add(tempDataGridView.Item(0, i).Value, tempDataGridView.Item(1, i).Value, tempDataGridView.Item(2, i).Value, tempDataGridView.Item(3, i).Value, tempDataGridView.Item(4, i).Value, tempDataGridView.Item(5, i).Value, tempDataGridView.Item(6, i).Value, tempDataGridView.Item(7, i).Value, tempDataGridView.Item(8, i).Value, tempDataGridView.Item(9, i).Value, tempDataGridView.Item(10, i).Value, tempDataGridView.Item(11, i).Value, tempDataGridView.Item(12, i).Value, tempDataGridView.Item(13, i).Value, tempDataGridView.Item(14, i).Value, tempDataGridView.Item(15, i).Value, tempDataGridView.Item(16, i).Value, tempDataGridView.Item(17, i).Value, tempDataGridView.Item(18, i).Value, tempDataGridView.Item(19, i).Value, tempDataGridView.Item(20, i).Value, tempDataGridView.Item(21, i).Value, tempDataGridView.Item(22, i).Value, tempDataGridView.Item(23, i).Value, tempDataGridView.Item(24, i).Value, tempDataGridView.Item(25, i).Value, tempDataGridView.Item(26, i).Value, tempDataGridView.Item(27, i).Value)
        Next


        ' The picker starts on the jeevanShanti image while countImage is still 0, so the first
        ' NEXT press moves to image 1.
        setPic.Image = images.jeevanShanti.Image  'Referencing Image 
        ' tempDataGridView now refers to P850.DVPlan, so this tests the plan number in row 0,
        ' column 0. At least one row must exist for that read to succeed.
        If (tempDataGridView.Item(0, 0).Value = "850") Then
            PicCover.Image = images.jeevanShanti.Image  'Referencing Image 
        End If

        ' Pauses the UI thread for 100 ms before the agency list is filled.
        Threading.Thread.Sleep(100)

        ' Fills the agency combo. Its selection is passed as text to every report page, and a
        ' change of selection rebuilds the PDF.
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)

    End Sub

    ''' <summary>
    ''' Position in the cover image list. 0 means no list image has been chosen yet; PREV stops at 1
    ''' and NEXT stops at 47.
    ''' </summary>
    Dim countImage As Integer = 0

    ''' <summary>
    ''' Builds a new document on every call and adds its pages in this order: the cover, a cash-flow
    ''' page for plans other than 189 and 850, a pension cash-flow page if P850 has pension rows,
    ''' and an agent copy if Acopy is checked. It reads row 0 of DVPlan and rows 0, 1 and the last
    ''' row of DataGridView1, so DataGridView1 needs at least two rows.
    ''' </summary>
    Public Sub addPDFDoc()

        Dim PdfDoc As PdfSharp.Pdf.PdfDocument = New PdfSharp.Pdf.PdfDocument()

        ' The commencement text joins columns 22 and 23 of the plan row with a space.
        Dim lineCommDate As String = DVPlan.Item(22, 0).Value.ToString & " " & DVPlan.Item(23, 0).Value.ToString
        Dim linePPD As String = DVPlan.Item(1, 0).Value.ToString
        Dim linePlan As String = DVPlan.Item(0, 0).Value.ToString
        Dim lineTerm As String = DVPlan.Item(2, 0).Value.ToString
        Dim lineSoC As String = DVPlan.Item(6, 0).Value.ToString
        Dim lineBaseAP As String = DVPlan.Item(11, 0).Value.ToString
        Dim lineNatural As String = DataGridView1.Item(6, 0).Value.ToString
        Dim lineNatural1 As String = DataGridView1.Item(6, 1).Value.ToString
        ' Uses the last row: with 20 rows, this reads row 19.
        Dim lineNaturalX As String = DataGridView1.Item(6, DataGridView1.RowCount - 1).Value.ToString
        Dim lineAccidental As String = DVPlan.Item(8, 0).Value.ToString
        Dim lineNaturalA As String = DataGridView1.Item(5, 0).Value.ToString 'for accident
        Dim lineNaturalA1 As String = DataGridView1.Item(5, 1).Value.ToString 'for accident
        ' The last-row accident value comes from column 9, whereas the first two rows use column
        ' 5.
        Dim lineNaturalAX As String = DataGridView1.Item(9, DataGridView1.RowCount - 1).Value.ToString 'for accident

        ' Only elements 0 and 1 of the returned array are used below, and only for plans 189, 818
        ' and 850.
        Dim strAnuOp() As String = RetAnnuityOp(DVPlan.Item(25, 0).Value)

        ' AddPageCover receives these values in exactly this order.
        Dim strPlanDetails() As String = {linePlan, lineTerm, lineSoC, lineBaseAP, linePPD, lineCommDate, lineNatural, lineNatural1, lineNaturalX, lineAccidental, lineNaturalA, lineNaturalA1, lineNaturalAX}
        NewPDFReport.ReportPages.AddPageCover(GDComboAgencyCode.Text, strPlanDetails, PdfDoc)
        ' Plans 189 and 850 get no cash-flow page. Every other plan gets one, and its key string
        ' gains an extra S when SurVal is checked.
        If linePlan = "189" Then

        Else
            If linePlan = "850" Then


            Else
                If SurVal.Checked = True Then
                    NewPDFReport.ReportPages.AddPageCashFlow(lineCommDate, linePPD, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView1, PdfDoc)
                Else
                    NewPDFReport.ReportPages.AddPageCashFlow(lineCommDate, linePPD, GDComboAgencyCode.Text, "YARIPTNLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView1, PdfDoc)
                End If
            End If
        End If
        ' The row count is taken from P850's grid, but the page is built from the local copy made
        ' in Load.
        If P850.DataGridView1Pen.RowCount > 0 Then
            NewPDFReport.ReportPages.AddPageCashFlowPen(lineCommDate, linePPD, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView1Pen, PdfDoc)
        End If

        ' Stays empty for any plan other than 189, 818 and 850, so those plans pass no annuity
        ' note lines to the agent copy.
        Dim strAnnuity() As String = {}
        If linePlan = "189" Then
            strAnnuity = {"Note : LICs Jeevan Seltavex – VI (Plan No.189) Your Options of Annuity :-", "          " & strAnuOp(0), "              " & strAnuOp(1)}
        End If
        If linePlan = "818" Then
            strAnnuity = {"Note : LICs New Jeevan Nidhi (Plan No.818) Your Options of Annuity :-", "          " & strAnuOp(0), "              " & strAnuOp(1)}
        End If
        If linePlan = "850" Then
            strAnnuity = {"Note :  Jeevan Shanti (Plan No.850) Your Options of Annuity :-", "          " & strAnuOp(0), "              " & strAnuOp(1)}
        End If
        If Acopy.Checked = True Then
            If Bns.Checked = True Then
                NewPDFReport.ReportPages.AddPageAgentCopy(lineCommDate, linePPD, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, strAnnuity, DVPlan, PdfDoc)
            Else
                NewPDFReport.ReportPages.AddPageAgentCopy(lineCommDate, linePPD, GDComboAgencyCode.Text, "ABCDEFGJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, strAnnuity, DVPlan, PdfDoc)
            End If
        End If
        ' Points the viewer away from the file before deleting it, so the viewer is not still
        ' showing the file that is being replaced. The ECircular folder must exist for Save to
        ' succeed in either branch.
        If System.IO.File.Exists(Application.StartupPath & "/ECircular/SglPlan.pdf") Then

            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/SglPlan.pdf")

            PdfDoc.Save(Application.StartupPath & "/ECircular/SglPlan.pdf")

        Else
            PdfDoc.Save(Application.StartupPath & "/ECircular/SglPlan.pdf")

        End If

        ' Assigning src makes the viewer load the newly saved file.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/SglPlan.pdf"
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        SAVEPDF(AxAcroPDF1, "SglPlan")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the cover image picker. Buttons 4 and 5 step through the images, Button6 applies
        ' the choice and Button1 cancels.
        SetImage.Visible = True
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Allimage2() 'NEXT
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Copies the picked image to the cover, hides the picker and rebuilds the PDF.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        addPDFDoc()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Allimage1() 'PREV
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SetImage.Visible = False
    End Sub

    ''' <summary>
    ''' Steps back one image. At 1 the counter stays put. At 0 it also stays put, and because no
    ''' branch matches 0, the image does not change. Example: a counter of 5 becomes 4 and shows
    ''' PicChil4.
    ''' </summary>
    Private Sub Allimage1()
        If countImage <= 1 Then
        Else
            countImage = countImage - 1
        End If
        ' Index map: 1 to 10 are PicChil, 11 and 12 PicWhole, 13 and 14 PicTerm, 15 to 19
        ' PicMoney, 20 to 34 PicEndo, and 35 to 47 PicMix.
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
    ''' Steps forward one image. At 47 the counter stays, so PicMix13 is shown again. From 0, the
    ''' first press gives 1 and shows PicChil1.
    ''' </summary>
    Private Sub Allimage2()
        If countImage = 47 Then

        Else
            countImage = countImage + 1
        End If

        ' Repeats the table in Allimage1, so any change to the image list must be made in both
        ' methods, and the 47 limit must be updated too.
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
    ''' Each of these four handlers rebuilds the whole document and re-saves the file on every
    ''' change.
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

    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        addPDFDoc()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Shows the Riskcover form without passing it any data.
        Riskcover.Show()
    End Sub

    ''' <summary>
    ''' Reads the plan number from column 0, the value compared as SA from column 8 and AD from
    ''' column 6. These are implicitly converted from text to Double, so the cells must hold numeric
    ''' text.
    ''' </summary>
    Private Sub btnwhatHappensif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnwhatHappensif.Click
        Dim planName As String
        Dim strPlanNo As String = ""
        Dim SA As Double = 0
        Dim AD As Double = 0
        planName = DVPlan.Item(1, 0).Value.ToString
        strPlanNo = DVPlan.Item(0, 0).Value.ToString
        strPlanNo = Me.DVPlan(0, 0).Value.ToString
        SA = Me.DVPlan(8, 0).Value.ToString
        AD = Me.DVPlan(6, 0).Value.ToString
        ' Plan 807 does nothing here.
        If strPlanNo = "807" Then Return
        ' An SA of zero or less shows nothing.
        If SA > 0 Then


            ' Closes an already open WhatHappensifAD so that it is shown again from a fresh state
            ' below.
            If WhatHappensifAD.Visible = True Then
                WhatHappensifAD.Close()
            End If
            ' Both conditions must hold. AD = SA = 5000000 passes. AD = SA = 5000001 fails. AD =
            ' 1000000 with SA = 2000000 fails and shows the message.
            If Not (AD < 5000001 And AD = SA) Then
                MsgBox("For this working, pl. make base sum assured less than or equal to 5000000. And Base SA equal to Accident SA.")
            Else

                ' Plans 814 and 815 open WhatHappensifAD, and plans 820 and 821 open
                ' WhatHappensifAD75. Any other plan that passes the check opens nothing.
                If strPlanNo = "814" Or strPlanNo = "815" Then
                    WhatHappensifAD.Show()
                ElseIf strPlanNo = "821" Or strPlanNo = "820" Then 'Jeevan Anand & JACK
                    WhatHappensifAD75.Show()
                End If

            End If

        End If

    End Sub
End Class
