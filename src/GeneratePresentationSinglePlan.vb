' Shows a printable illustration for one plan. On load it copies the main, pension and plan-detail
' grids from NewSinglePlan into this form, picks a cover picture from the plan number, and fills
' the agency list. addPDFDoc then builds a new PdfSharp document from those local copies: a cover
' page, cash-flow pages, an optional pension page and an optional agent-copy page. It writes the
' document to a fixed file under ECircular and shows it in the Acrobat control. Changing the
' agency or any of the three check boxes calls addPDFDoc again. The picture-picker buttons step
' countImage through a table of 47 images.
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common
Public Class GeneratePresentationSinglePlan
    ''' <summary>
    ''' Position in the 1–47 picture table used by Allimage1 and Allimage2. It starts at 0, which
    ''' matches no picture, so the first "next" click shows picture 1.
    ''' </summary>
    Dim countImage As Integer = 0
    Private Sub GeneratePresentationSinglePlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the 1000-pixel-wide panel horizontally. For example, a form 1200 wide gives x =
        ' (1200 − 1000) / 2 = 100.
        Me.Panel1.Location = New Point((Me.Width - 1000) / 2, 0)
        ' The panel is 45 pixels shorter than the form, and the PDF viewer inside it is 40 pixels
        ' shorter than the panel.
        Me.Panel1.Height = Me.Height - 45
        Me.AxAcroPDF1.Height = Me.Panel1.Height - 40
        ' Clears the grid so it holds only the rows copied below.
        Me.DVPlan.Rows.Clear()

        Me.DataGridView1.Rows.Clear()

        ''Main

        For Each row As DataGridViewRow In NewSinglePlan.DataGridView1.Rows
            ' Copies the first ten cell values of each source row. The source grid must have at
            ' least ten columns, and this grid must have ten matching columns.
            Me.DataGridView1.Rows.Add( _
             row.Cells(0).Value, _
             row.Cells(1).Value, _
             row.Cells(2).Value, _
             row.Cells(3).Value, _
             row.Cells(4).Value, _
             row.Cells(5).Value, _
             row.Cells(6).Value, _
             row.Cells(7).Value, _
             row.Cells(8).Value, _
             row.Cells(9).Value)


        Next

        ''Pension
        For Each row As DataGridViewRow In NewSinglePlan.DataGridView1Pen.Rows
            Me.DataGridView1Pen.Rows.Add( _
             row.Cells(0).Value, _
             row.Cells(1).Value, _
             row.Cells(2).Value, _
             row.Cells(3).Value, _
             row.Cells(4).Value, _
             row.Cells(5).Value, _
             row.Cells(6).Value, _
             row.Cells(7).Value, _
             row.Cells(8).Value, _
             row.Cells(9).Value)


        Next

        ' Plan-detail rows carry 28 values (columns 0–27). addPDFDoc later reads columns 0–25 of
        ' the first row.
        For Each row As DataGridViewRow In NewSinglePlan.DVPlan.Rows
            Me.DVPlan.Rows.Add( _
             row.Cells(0).Value, _
             row.Cells(1).Value, _
             row.Cells(2).Value, _
             row.Cells(3).Value, _
             row.Cells(4).Value, _
             row.Cells(5).Value, _
             row.Cells(6).Value, _
             row.Cells(7).Value, _
             row.Cells(8).Value, _
             row.Cells(9).Value, _
             row.Cells(10).Value, _
             row.Cells(11).Value, _
             row.Cells(12).Value, _
             row.Cells(13).Value, _
             row.Cells(14).Value, _
             row.Cells(15).Value, _
             row.Cells(16).Value, _
             row.Cells(17).Value, _
             row.Cells(18).Value, _
             row.Cells(19).Value, _
             row.Cells(20).Value, _
             row.Cells(21).Value, _
             row.Cells(22).Value, _
             row.Cells(23).Value, _
             row.Cells(24).Value, _
             row.Cells(25).Value, _
             row.Cells(26).Value, _
             row.Cells(27).Value)


        Next
        ' The preview starts on PicEndo1 whatever countImage holds, so the first picker click can
        ' jump to an unrelated picture.
        Me.setPic.Image = images.PicEndo1.Image
        ' Picks the cover picture from the plan number in column 0 of the first source row, so the
        ' source grid needs at least one row. Each If is tested on its own, and the values differ,
        ' so at most one matches. A plan number not listed keeps PicCover's existing image. Some
        ' pictures are shared; for example, 826 and 931 both use PicMoney5.
        If NewSinglePlan.DVPlan(0, 0).Value = "914" Then
            Me.PicCover.Image = images.PicEndo1.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "915" Then
            Me.PicCover.Image = images.PicEndo2.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "916" Then
            Me.PicCover.Image = images.PicEndo3.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "917" Then
            Me.PicCover.Image = images.PicEndo4.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "818" Then
            Me.PicCover.Image = images.PicEndo15.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "920" Then
            Me.PicCover.Image = images.PicMoney1.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "921" Then
            Me.PicCover.Image = images.PicMoney2.Image
        End If

        If NewSinglePlan.DVPlan(0, 0).Value = "822" Then
            Me.PicCover.Image = images.PicTerm1.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "823" Then
            Me.PicCover.Image = images.PicTerm2.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "826" Then
            Me.PicCover.Image = images.PicMoney5.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "827" Then
            Me.PicCover.Image = images.PicEndo12.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "189" Then
            Me.PicCover.Image = images.PicWhole2.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "930" Then
            Me.PicCover.Image = images.PicEndo8.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "931" Then
            Me.PicCover.Image = images.PicMoney5.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "932" Then
            Me.PicCover.Image = images.PicChil10.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "933" Then
            Me.PicCover.Image = images.PicEndo5.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "934" Then
            Me.PicCover.Image = images.PicChil4.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "936" Then
            Me.PicCover.Image = images.PicEndo6.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "937" Then
            Me.PicCover.Image = images.PicEndo14.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "938" Then
            Me.PicCover.Image = images.PicEndo16.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "941" Then
            Me.PicCover.Image = images.PicMoney3.Image
        End If

        If NewSinglePlan.DVPlan(0, 0).Value = "943" Then
            Me.PicCover.Image = images.PicEndo17.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "944" Then
            Me.PicCover.Image = images.PicEndo18.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "945" Then
            Me.PicCover.Image = images.PicEndo19.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "946" Then
            Me.PicCover.Image = images.PicEndo6.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "947" Then
            Me.PicCover.Image = images.PicEndo14.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "948" Then
            Me.PicCover.Image = images.PicEndo13.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "953" Then
            Me.PicCover.Image = images.PicEndo11.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "860" Then
            Me.PicCover.Image = images.PicEndo18.Image
        End If
        If NewSinglePlan.DVPlan(0, 0).Value = "861" Then
            Me.PicCover.Image = images.PicEndo5.Image
        End If

        ' Blocks the UI thread for 100 ms before the agency list is filled.
        System.Threading.Thread.Sleep(100)

        ' The agency code chosen in this combo is passed to every page builder in addPDFDoc, and
        ' changing the selection rebuilds the PDF.
        PerFectNew.Module12.FillAgeents(Me.GDComboAgencyCode)

    End Sub
    ''' <summary>
    ''' Rebuilds the whole PDF from scratch on every call. It reads row 0 of DVPlan, and rows 0, 1
    ''' and the last row of DataGridView1, so DataGridView1 needs at least two rows. Any empty cell
    ''' read here makes ToString throw.
    ''' </summary>
    Sub addPDFDoc()
        Dim merged_word() As String
        Dim FD As String
        Dim SAv As String
        Dim Pno As String
        Dim PT As String
        Dim PPT As String
        Dim Mode As String
        Dim sur As String
        Dim sur2 As String
        Dim sur6 As String
        Dim SA As String

        Dim pdfDoc As New PdfDocument

        ' FD joins columns 22 and 23 with a single space between them.
        FD = Me.DVPlan(22, 0).Value.ToString & " " & Me.DVPlan(23, 0).Value.ToString
        SAv = Me.DVPlan(1, 0).Value.ToString
        Pno = Me.DVPlan(0, 0).Value.ToString
        PT = Me.DVPlan(2, 0).Value.ToString
        PPT = Me.DVPlan(6, 0).Value.ToString
        Mode = Me.DVPlan(11, 0).Value.ToString


        ' Column 6 is read from the first, second and last rows. With exactly two rows, sur2 and
        ' sur6 come from the same row.
        sur = Me.DataGridView1(6, 0).Value.ToString()
        sur2 = Me.DataGridView1(6, 1).Value.ToString()
        sur6 = Me.DataGridView1(6, Me.DataGridView1.RowCount - 1).Value.ToString()
        SA = Me.DVPlan(8, 0).Value.ToString
        Dim Loan As String = Me.DataGridView1(5, 0).Value.ToString()
        Dim Loan2 As String = Me.DataGridView1(5, 1).Value.ToString()
        ' MV is column 9 of the last row. Loan and Loan2 are column 5 of rows 0 and 1.
        Dim MV As String = Me.DataGridView1(9, Me.DataGridView1.RowCount - 1).Value.ToString()


        Dim Ann() As String
        ' Ann(0) and Ann(1) are used only for plans 189 and 818, so for those plans the array
        ' needs at least two elements.
        Ann = RetAnnuityOp(Me.DVPlan(25, 0).Value)
        ' AddPageCover reads these 13 values by position, so their order here is the contract with
        ' that method.
        merged_word = {Pno, PT, PPT, Mode, SAv, FD, sur, sur2, sur6, SA, Loan, Loan2, MV}
        NewPDFReport.ReportPages.AddPageCover(Me.GDComboAgencyCode.Text, merged_word, pdfDoc)
        ' Plan 189 gets no main cash-flow page. SurVal only chooses between two layout strings
        ' that differ by one letter "S". Both calls pass the same column list, in which column 0
        ' appears twice.
        If Pno <> "189" Then
            If Me.SurVal.Checked = True Then
                NewPDFReport.ReportPages.AddPageCashFlow(FD, SAv, Me.GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, Me.DataGridView1, pdfDoc)
            Else
                NewPDFReport.ReportPages.AddPageCashFlow(FD, SAv, Me.GDComboAgencyCode.Text, "YARIPTNLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, Me.DataGridView1, pdfDoc)
            End If
        End If

        ' The row count is taken from NewSinglePlan's grid but the page is drawn from this form's
        ' copy, which Load filled from the same rows. The pension page always uses the layout
        ' string with "S", whatever SurVal says.
        If NewSinglePlan.DataGridView1Pen.RowCount > 0 Then
            NewPDFReport.ReportPages.AddPageCashFlowPen(FD, SAv, Me.GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, Me.DataGridView1Pen, pdfDoc)
        End If

        ' NA stays empty except for plans 189 and 818, where it carries three note lines for the
        ' agent copy.
        Dim NA() As String = {}
        If Pno = "189" Then
            merged_word = {"Note : LICs Jeevan Seltavex – VI (Plan No.189) Your Options of Annuity :-", "          " & Ann(0), "              " & Ann(1)}
            NA = merged_word
        End If
        If Pno = "818" Then
            merged_word = {"Note : LICs New Jeevan Nidhi (Plan No.818) Your Options of Annuity :-", "          " & Ann(0), "              " & Ann(1)}
            NA = merged_word
        End If
        ' The agent copy is added only while Acopy is checked. Bns switches to a layout string
        ' that has the extra letters "HI". Both calls read the same 14 DVPlan columns.
        If Me.Acopy.Checked = True Then
            If Me.Bns.Checked = True Then
                NewPDFReport.ReportPages.AddPageAgentCopy(FD, SAv, Me.GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, NA, Me.DVPlan, pdfDoc)
            Else
                NewPDFReport.ReportPages.AddPageAgentCopy(FD, SAv, Me.GDComboAgencyCode.Text, "ABCDEFGJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, NA, Me.DVPlan, pdfDoc)
            End If
        End If
        ' The output path is fixed, so each rebuild replaces the previous file. Before deleting
        ' it, the viewer is first pointed at "none" so it is no longer showing that file. The
        ' ECircular folder must already exist for Save to succeed.
        If System.IO.File.Exists(Application.StartupPath & "/ECircular/SglPlan.pdf") Then
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/SglPlan.pdf")
            pdfDoc.Save(Application.StartupPath & "/ECircular/SglPlan.pdf")
        Else
            pdfDoc.Save(Application.StartupPath & "/ECircular/SglPlan.pdf")
        End If

        ' Assigning src makes the viewer load the newly saved file.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/SglPlan.pdf"

    End Sub

   

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Passes the viewer and the base name "SglPlan" to the shared save routine.
        Common.SAVEPDF(AxAcroPDF1, "SglPlan")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the cover-picture picker panel.
        SetImage.Visible = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Steps to the next picture in the table.
        Allimage2()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Applies the previewed picture as the cover, closes the picker, and rebuilds the PDF.
        PicCover.Image = setPic.Image
        SetImage.Visible = False
        addPDFDoc()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Steps to the previous picture in the table.
        Allimage1()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the picker without changing PicCover.
        SetImage.Visible = False
    End Sub
    ''' <summary>
    ''' Moves back one picture, never below 1. At 1 it stays on picture 1; at 0 nothing matches and
    ''' setPic keeps its image. For example, 3 becomes 2 and shows PicChil2.
    ''' </summary>
    Private Sub Allimage1()
        If countImage <= 1 Then
        Else
            countImage = countImage - 1
        End If

        ' Table: 1–10 Chil1–10, 11–12 Whole1–2, 13–14 Term1–2, 15–19 Money1–5, 20–34 Endo1–15,
        ' 35–47 Mix1–13. PicEndo16–19, which Load can use as a cover, cannot be reached here. This
        ' table must stay identical to the one in Allimage2.
        If countImage = 1 Then
            Me.setPic.Image = images.PicChil1.Image
        ElseIf countImage = 2 Then
            Me.setPic.Image = images.PicChil2.Image
        ElseIf countImage = 3 Then
            Me.setPic.Image = images.PicChil3.Image
        ElseIf countImage = 4 Then
            Me.setPic.Image = images.PicChil4.Image
        ElseIf countImage = 5 Then
            Me.setPic.Image = images.PicChil5.Image
        ElseIf countImage = 6 Then
            Me.setPic.Image = images.PicChil6.Image
        ElseIf countImage = 7 Then
            Me.setPic.Image = images.PicChil7.Image
        ElseIf countImage = 8 Then
            Me.setPic.Image = images.PicChil8.Image
        ElseIf countImage = 9 Then
            Me.setPic.Image = images.PicChil9.Image
        ElseIf countImage = 10 Then
            Me.setPic.Image = images.PicChil10.Image
        ElseIf countImage = 11 Then
            Me.setPic.Image = images.PicWhole1.Image
        ElseIf countImage = 12 Then
            Me.setPic.Image = images.PicWhole2.Image
        ElseIf countImage = 13 Then
            Me.setPic.Image = images.PicTerm1.Image
        ElseIf countImage = 14 Then
            Me.setPic.Image = images.PicTerm2.Image
        ElseIf countImage = 15 Then
            Me.setPic.Image = images.PicMoney1.Image
        ElseIf countImage = 16 Then
            Me.setPic.Image = images.PicMoney2.Image
        ElseIf countImage = 17 Then
            Me.setPic.Image = images.PicMoney3.Image
        ElseIf countImage = 18 Then
            Me.setPic.Image = images.PicMoney4.Image
        ElseIf countImage = 19 Then
            Me.setPic.Image = images.PicMoney5.Image
        ElseIf countImage = 20 Then
            Me.setPic.Image = images.PicEndo1.Image
        ElseIf countImage = 21 Then
            Me.setPic.Image = images.PicEndo2.Image

        ElseIf countImage = 22 Then
            Me.setPic.Image = images.PicEndo3.Image
        ElseIf countImage = 23 Then
            Me.setPic.Image = images.PicEndo4.Image
        ElseIf countImage = 24 Then
            Me.setPic.Image = images.PicEndo5.Image
        ElseIf countImage = 25 Then
            Me.setPic.Image = images.PicEndo6.Image
        ElseIf countImage = 26 Then
            Me.setPic.Image = images.PicEndo7.Image
        ElseIf countImage = 27 Then
            Me.setPic.Image = images.PicEndo8.Image
        ElseIf countImage = 28 Then
            Me.setPic.Image = images.PicEndo9.Image
        ElseIf countImage = 29 Then
            Me.setPic.Image = images.PicEndo10.Image
        ElseIf countImage = 30 Then
            Me.setPic.Image = images.PicEndo11.Image
        ElseIf countImage = 31 Then
            Me.setPic.Image = images.PicEndo12.Image
        ElseIf countImage = 32 Then
            Me.setPic.Image = images.PicEndo13.Image
        ElseIf countImage = 33 Then
            Me.setPic.Image = images.PicEndo14.Image
        ElseIf countImage = 34 Then
            Me.setPic.Image = images.PicEndo15.Image
        ElseIf countImage = 35 Then
            Me.setPic.Image = images.PicMix1.Image
        ElseIf countImage = 36 Then
            Me.setPic.Image = images.PicMix2.Image
        ElseIf countImage = 37 Then
            Me.setPic.Image = images.PicMix3.Image
        ElseIf countImage = 38 Then
            Me.setPic.Image = images.PicMix4.Image
        ElseIf countImage = 39 Then
            Me.setPic.Image = images.PicMix5.Image
        ElseIf countImage = 40 Then
            Me.setPic.Image = images.PicMix6.Image
        ElseIf countImage = 41 Then
            Me.setPic.Image = images.PicMix7.Image
        ElseIf countImage = 42 Then
            Me.setPic.Image = images.PicMix8.Image
        ElseIf countImage = 43 Then
            Me.setPic.Image = images.PicMix9.Image
        ElseIf countImage = 44 Then
            Me.setPic.Image = images.PicMix10.Image
        ElseIf countImage = 45 Then
            Me.setPic.Image = images.PicMix11.Image
        ElseIf countImage = 46 Then
            Me.setPic.Image = images.PicMix12.Image
        ElseIf countImage = 47 Then
            Me.setPic.Image = images.PicMix13.Image
        End If
    End Sub
    ''' <summary>
    ''' Moves forward one picture, stopping at 47. Further clicks keep showing PicMix13.
    ''' </summary>
    Private Sub Allimage2()
        If countImage = 47 Then
        Else
            countImage = countImage + 1
        End If

        ' Same table as in Allimage1. A picture added to one method must also be added to the
        ' other, and the 47 limit raised to match.
        If countImage = 1 Then
            Me.setPic.Image = images.PicChil1.Image
        ElseIf countImage = 2 Then
            Me.setPic.Image = images.PicChil2.Image
        ElseIf countImage = 3 Then
            Me.setPic.Image = images.PicChil3.Image
        ElseIf countImage = 4 Then
            Me.setPic.Image = images.PicChil4.Image
        ElseIf countImage = 5 Then
            Me.setPic.Image = images.PicChil5.Image
        ElseIf countImage = 6 Then
            Me.setPic.Image = images.PicChil6.Image
        ElseIf countImage = 7 Then
            Me.setPic.Image = images.PicChil7.Image
        ElseIf countImage = 8 Then
            Me.setPic.Image = images.PicChil8.Image
        ElseIf countImage = 9 Then
            Me.setPic.Image = images.PicChil9.Image
        ElseIf countImage = 10 Then
            Me.setPic.Image = images.PicChil10.Image
        ElseIf countImage = 11 Then
            Me.setPic.Image = images.PicWhole1.Image
        ElseIf countImage = 12 Then
            Me.setPic.Image = images.PicWhole2.Image
        ElseIf countImage = 13 Then
            Me.setPic.Image = images.PicTerm1.Image
        ElseIf countImage = 14 Then
            Me.setPic.Image = images.PicTerm2.Image
        ElseIf countImage = 15 Then
            Me.setPic.Image = images.PicMoney1.Image
        ElseIf countImage = 16 Then
            Me.setPic.Image = images.PicMoney2.Image
        ElseIf countImage = 17 Then
            Me.setPic.Image = images.PicMoney3.Image
        ElseIf countImage = 18 Then
            Me.setPic.Image = images.PicMoney4.Image
        ElseIf countImage = 19 Then
            Me.setPic.Image = images.PicMoney5.Image
        ElseIf countImage = 20 Then
            Me.setPic.Image = images.PicEndo1.Image
        ElseIf countImage = 21 Then
            Me.setPic.Image = images.PicEndo2.Image

        ElseIf countImage = 22 Then
            Me.setPic.Image = images.PicEndo3.Image
        ElseIf countImage = 23 Then
            Me.setPic.Image = images.PicEndo4.Image
        ElseIf countImage = 24 Then
            Me.setPic.Image = images.PicEndo5.Image
        ElseIf countImage = 25 Then
            Me.setPic.Image = images.PicEndo6.Image
        ElseIf countImage = 26 Then
            Me.setPic.Image = images.PicEndo7.Image
        ElseIf countImage = 27 Then
            Me.setPic.Image = images.PicEndo8.Image
        ElseIf countImage = 28 Then
            Me.setPic.Image = images.PicEndo9.Image
        ElseIf countImage = 29 Then
            Me.setPic.Image = images.PicEndo10.Image
        ElseIf countImage = 30 Then
            Me.setPic.Image = images.PicEndo11.Image
        ElseIf countImage = 31 Then
            Me.setPic.Image = images.PicEndo12.Image
        ElseIf countImage = 32 Then
            Me.setPic.Image = images.PicEndo13.Image
        ElseIf countImage = 33 Then
            Me.setPic.Image = images.PicEndo14.Image
        ElseIf countImage = 34 Then
            Me.setPic.Image = images.PicEndo15.Image
        ElseIf countImage = 35 Then
            Me.setPic.Image = images.PicMix1.Image
        ElseIf countImage = 36 Then
            Me.setPic.Image = images.PicMix2.Image
        ElseIf countImage = 37 Then
            Me.setPic.Image = images.PicMix3.Image
        ElseIf countImage = 38 Then
            Me.setPic.Image = images.PicMix4.Image
        ElseIf countImage = 39 Then
            Me.setPic.Image = images.PicMix5.Image
        ElseIf countImage = 40 Then
            Me.setPic.Image = images.PicMix6.Image
        ElseIf countImage = 41 Then
            Me.setPic.Image = images.PicMix7.Image
        ElseIf countImage = 42 Then
            Me.setPic.Image = images.PicMix8.Image
        ElseIf countImage = 43 Then
            Me.setPic.Image = images.PicMix9.Image
        ElseIf countImage = 44 Then
            Me.setPic.Image = images.PicMix10.Image
        ElseIf countImage = 45 Then
            Me.setPic.Image = images.PicMix11.Image
        ElseIf countImage = 46 Then
            Me.setPic.Image = images.PicMix12.Image
        ElseIf countImage = 47 Then
            Me.setPic.Image = images.PicMix13.Image
        End If

    End Sub

   
    
    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so unchecking rebuilds the PDF without the
    ''' agent page.
    ''' </summary>
    Private Sub Acopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Acopy.CheckedChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Rebuilds the PDF so the agent-copy layout follows Bns.
    ''' </summary>
    Private Sub Bns_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bns.CheckedChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Rebuilds the PDF so the cash-flow layout follows SurVal.
    ''' </summary>
    Private Sub SurVal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SurVal.CheckedChanged
        addPDFDoc()
    End Sub

    ''' <summary>
    ''' Rebuilds the PDF so every page carries the newly selected agency code.
    ''' </summary>
    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        addPDFDoc()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Opens the Riskcover form.
        Riskcover.Show()
    End Sub

    ''' <summary>
    ''' Opens a "what happens if" form for plans 814, 815, 820 and 821, taken from the plan number
    ''' in column 0 of the first DVPlan row. Any other plan number does nothing unless the checks
    ''' below show a message first.
    ''' </summary>
    Private Sub btnwhatHappensif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnwhatHappensif.Click
        Dim pn As String
        Dim ssa As Double = 0, bsa As Double = 0
        Dim FD As String
        pn = ""
        FD = Me.DVPlan(1, 0).Value.ToString
        Dim tppt As String = Me.DVPlan(0, 0).Value.ToString
        pn = Me.DVPlan(0, 0).Value.ToString
        ' Columns 8 and 6 are converted from text to Double. A value that is not numeric throws
        ' here.
        ssa = Me.DVPlan(8, 0).Value.ToString
        bsa = Me.DVPlan(6, 0).Value.ToString

        ' Plan 807 stops here before any check.
        If pn = "807" Then
            Exit Sub
        End If
        ' When ssa is zero or less, nothing is shown.
        If ssa > 0 Then

            ' Only WhatHappensifAD is closed before reopening; WhatHappensifAD75 is not.
            If WhatHappensifAD.Visible = True Then
                WhatHappensifAD.Close()
            End If

            ' Both sums must be equal and at most 5,000,000. For example, 5,000,000 and 5,000,000
            ' passes, but a base of 4,000,000 with 5,000,000 in column 8 shows the message.
            If bsa >= 5000001 Or bsa <> ssa Then
                MsgBox("For this working, pl. make base sum assured less than or equal to 5000000. And Base SA equal to Accident SA.")
                Exit Sub
            ElseIf (pn = "814" Or pn = "815") Then
                WhatHappensifAD.Show()
            ElseIf (pn = "821" Or pn = "820") Then
                WhatHappensifAD75.Show()
            End If

        End If

    End Sub
End Class
