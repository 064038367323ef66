''' <summary>
''' A form that builds a PDF presentation from plan rows copied off the NewSelfMixPlan form and
''' shows it in the embedded AxAcroPDF1 viewer. On Load it copies both source grids, rewrites some
''' plan numbers, appends a "Total" row to DVPlan and fills the two combo boxes. addPDFDoc reads the
''' first rows, the total row and the option controls, assembles the pages through
''' NewPDFReport.ReportPages, saves them to one fixed file and points the viewer at it. Every
''' checkbox or combo change calls addPDFDoc again. The image picker steps countImage through a
''' fixed sequence of 47 pictures held on the images form.
''' </summary>
Public Class GeneratePresentationSelfMixPlan

    ''' <summary>
    ''' Position in the picture sequence used by Allimage1 and Allimage2, meaningful from 1 to 47.
    ''' It starts at 0, so although Load shows PicEndo1 (position 20), the first "next" click moves
    ''' to position 1 rather than 21.
    ''' </summary>
    Private countImage As Integer = 0

    Private Sub GeneratePresentationSelfMixPlan_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Centres the 1000-pixel-wide panel horizontally. For a form 1400 wide the left edge is
        ' (1400 - 1000) / 2 = 200. The panel and the viewer are then sized from the form height.
        Panel1.Location = New Point((Me.Width - 1000) / 2, 0)
        Panel1.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel1.Height - 40

        ' Both grids are emptied before copying, so reopening the form does not stack a second
        ' copy of the rows.
        DVPlan.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim dv_old As DataGridView

        ' Copies the first 11 columns of each row, by position, from the other form's grid. The
        ' column order of both grids must match.
        dv_old = NewSelfMixPlan.DataGridView2
        For k As Integer = 0 To dv_old.Rows.Count - 1
            DataGridView2.Rows.Add(dv_old(0, k).Value, dv_old(1, k).Value, dv_old(2, k).Value, dv_old(3, k).Value, dv_old(4, k).Value, dv_old(5, k).Value, dv_old(6, k).Value, dv_old(7, k).Value, dv_old(8, k).Value, dv_old(9, k).Value, dv_old(10, k).Value)
        Next

        ' DVPlan takes all 28 source columns. Only column 1 may be rewritten on the way.
        dv_old = NewSelfMixPlan.DVPlan

        For k As Integer = 0 To dv_old.Rows.Count - 1

            Dim strPlan As String

            strPlan = dv_old(1, k).Value

            ' For rows whose column 0 is "834", a plan number in one of the bands 20-32, 40-52,
            ' 60-72 or 80-92 is reduced to its offset within the band. For example, 45 becomes 5
            ' and 80 becomes 0. Values outside the bands, such as 33, keep their original text.
            ' Val reads only the leading number, so non-numeric text gives 0 and is left
            ' unchanged.
            If dv_old(0, k).Value = "834" Then
                Dim intPlan As Integer
                intPlan = Val(strPlan)

                If intPlan >= 20 And intPlan <= 32 Then

                    strPlan = Str(intPlan - 20)
                End If
                If intPlan >= 40 And intPlan <= 52 Then

                    strPlan = Str(intPlan - 40)
                End If
                If intPlan >= 60 And intPlan <= 72 Then

                    strPlan = Str(intPlan - 60)
                End If
                If intPlan >= 80 And intPlan <= 92 Then

                    strPlan = Str(intPlan - 80)
                End If
            End If
            ' Every column except 1 is copied as it stands. The argument count must equal DVPlan's
            ' 28 columns.
            DVPlan.Rows.Add(dv_old(0, k).Value, strPlan, dv_old(2, k).Value, dv_old(3, k).Value, dv_old(4, k).Value, dv_old(5, k).Value, dv_old(6, k).Value, dv_old(7, k).Value, dv_old(8, k).Value,
                            dv_old(9, k).Value, dv_old(10, k).Value, dv_old(11, k).Value, dv_old(12, k).Value, dv_old(13, k).Value, dv_old(14, k).Value, dv_old(15, k).Value, dv_old(16, k).Value,
                            dv_old(17, k).Value, dv_old(18, k).Value, dv_old(19, k).Value, dv_old(20, k).Value, dv_old(21, k).Value, dv_old(22, k).Value, dv_old(23, k).Value, dv_old(24, k).Value,
                            dv_old(25, k).Value, dv_old(26, k).Value, dv_old(27, k).Value)
        Next

        Dim ABC As Integer
        Dim C, K1, F, G, H, I, J As Integer

        ABC = 0
        C = 0
        K1 = 0
        F = 0
        G = 0
        H = 0
        I = 0
        J = 0

        ' Sums eight numeric columns over the data rows. The Object cell values are converted to
        ' Integer by late binding, so an empty or non-numeric cell in these columns fails here.
        ' This loop runs before the total row exists, so the total is never counted in itself.
        For ik = 0 To DVPlan.RowCount - 1
            ABC = ABC + DVPlan.Item(6, ik).Value
            C = C + DVPlan.Item(8, ik).Value
            K1 = K1 + DVPlan.Item(14, ik).Value
            F = F + DVPlan.Item(15, ik).Value
            G = G + DVPlan.Item(16, ik).Value
            H = H + DVPlan.Item(17, ik).Value
            I = I + DVPlan.Item(18, ik).Value
            J = J + DVPlan.Item(19, ik).Value
        Next
        ' Appends the totals as the last row, with column 0 set to "Total" and each sum placed
        ' under its own column, e.g. column 6 rows of 1000 and 2000 give 3000. addPDFDoc depends
        ' on this row being last, reading it with RowCount - 1.
        DVPlan.Rows.Add("Total", "", "", "", "", "", ABC, "", C, "", "", "", "", "", K1, F, G, H, I, J, "", "", "", "", "", "", "", "")

        ' Starts the picker preview and the cover picture on the same image. countImage is not
        ' changed to match.
        setPic.Image = images.PicEndo1.Image
        PicCover.Image = images.PicEndo1.Image

        ' Fills the agency combo from outside this form. Its text is passed to every page builder
        ' in addPDFDoc.
        PerFectNew.FillAgeents(GDComboAgencyCode)
        ' The combo's display text, not its index, goes into the last slot of PlanData, so editing
        ' these strings changes what the report receives.
        ComboBox1.Items.Add("Perfect Pension")
        ComboBox1.Items.Add("Money hi Money")
        ComboBox1.Items.Add("Child Education")
        ComboBox1.Items.Add("Jeevan Bahar")
        ComboBox1.Items.Add("Maha Anand")
        ComboBox1.Items.Add("Saral Bachat")
        ComboBox1.Items.Add("Vidhya Shree")
        ComboBox1.Items.Add("Dhan Varsha")
        ComboBox1.Items.Add("Maha Bachat")
        ComboBox1.Items.Add("Child Future")
        ComboBox1.Items.Add("Life Time Pension")
        ComboBox1.Items.Add("189-Jeevan Seltavex VI")
        ComboBox1.Items.Add("814-New Endowment")
        ComboBox1.Items.Add("815-New Jeevan Anand")
        ComboBox1.Items.Add("816-New Bima Bachat")
        ComboBox1.Items.Add("817-Single Premium Endowment")
        ComboBox1.Items.Add("818-New Jeevan Nidhi")
        ComboBox1.Items.Add("820-New Money Back Plan-20")

    End Sub
    ''' <summary>
    ''' Rebuilds the whole document from scratch on every call. It needs at least one data row in
    ''' DVPlan, followed by the total row, and at least two rows in DataGridView2. The cells it
    ''' reads must be non-empty, because calling ToString on an empty cell value throws.
    ''' </summary>
    Public Sub addPDFDoc()

        Dim Doc As New PdfSharp.Pdf.PdfDocument
        Dim PAN, HOLDER As String

        ' The PAN text joins columns 22 and 23 of the first data row with a space. The holder text
        ' comes from column 1 of that same row.
        PAN = DVPlan.Item(22, 0).Value.ToString + " " + DVPlan.Item(23, 0).Value.ToString
        HOLDER = DVPlan.Item(1, 0).Value.ToString

        Dim PlanData() As String

        Dim strProd As String = "900"
        ' The term spans the first data row and the last data row, which is RowCount - 2 because
        ' the total row sits at RowCount - 1.
        Dim strTerm As String = DVPlan.Item(2, 0).Value.ToString + "/" + DVPlan.Item(2, DVPlan.RowCount - 2).Value.ToString
        ' Both strPPT and strPRem are read from the total row, so they carry the sums of columns 6
        ' and 8 that Load computed.
        Dim strPPT As String = DVPlan.Item(6, DVPlan.RowCount - 1).Value.ToString
        Dim strMode As String = DVPlan.Item(11, 0).Value.ToString
        ' Sum-assured values come from DataGridView2 column 6: the first row, the second row and
        ' the last row.
        Dim strSA As String = DataGridView2.Item(6, 0).Value.ToString
        Dim strSA2 As String = DataGridView2.Item(6, 1).Value.ToString
        Dim strSAX As String = DataGridView2.Item(6, DataGridView2.RowCount - 1).Value.ToString
        Dim strPRem As String = DVPlan.Item(8, DVPlan.RowCount - 1).Value.ToString
        Dim strBnsRW As String = DataGridView2.Item(5, 0).Value.ToString
        Dim strBnsRN As String = DataGridView2.Item(5, 1).Value.ToString
        Dim strParBSL As String = DataGridView2.Item(9, DataGridView2.RowCount - 1).Value.ToString
        Dim AnnuityOp() As String

        ' Column 25 of the first data row is turned into the annuity option text used by the notes
        ' below.
        AnnuityOp = Common.RetAnnuityOp(DVPlan.Item(25, 0).Value)

        Dim myP As String = ComboBox1.Text

        ' Slots in PlanData are positional. Reordering the array changes which value
        ' AddPageCoverMix receives in each slot.
        PlanData = {strProd, strTerm, strPPT, strMode, HOLDER, PAN, strSA, strSA2, strSAX, strPRem, strBnsRW, strBnsRN, strParBSL, myP}

        ' Pages are added to Doc in call order: the cover first, then the cash-flow page, then the
        ' optional agent copy.
        NewPDFReport.ReportPages.AddPageCoverMix(GDComboAgencyCode.Text, PlanData, Doc)

        ' SurVal picks one of two format strings for the cash-flow page. Both calls pass the same
        ' column map, in which column 0 appears twice.
        If SurVal.Checked = True Then
            NewPDFReport.ReportPages.AddPageCashFlow(PAN, HOLDER, GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView2, Doc)
        Else
            NewPDFReport.ReportPages.AddPageCashFlow(PAN, HOLDER, GDComboAgencyCode.Text, "YARIPTNLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, DataGridView2, Doc)
        End If
        ' With no product match, ImpNotes stays an empty array rather than Nothing.
        Dim ImpNotes As String() = New String() {}
        If strProd = "189" Then
            ImpNotes = {"Note : LICs Jeevan Seltavex – VI (Plan No.189) Your Options of Annuity :-", "          " + AnnuityOp(0), "              " + AnnuityOp(1)}
        End If
        If strProd = "818" Then
            ImpNotes = {"Note : LICs New Jeevan Nidhi (Plan No.818) Your Options of Annuity :-", "          " + AnnuityOp(0), "              " + AnnuityOp(1)}
        End If
        ' The agent-copy page is added only when Acopy is checked. Bns then picks between two
        ' format strings, the second of which is two letters shorter; the column map is the same
        ' for both.
        If Acopy.Checked = True Then
            If Bns.Checked = True Then
                NewPDFReport.ReportPages.AddPageAgentCopy(PAN, HOLDER, GDComboAgencyCode.Text, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, ImpNotes, DVPlan, Doc)
            Else
                NewPDFReport.ReportPages.AddPageAgentCopy(PAN, HOLDER, GDComboAgencyCode.Text, "ABCDEFGJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, ImpNotes, DVPlan, Doc)
            End If
        End If
        ' The output always goes to the same file under the application folder, so each rebuild
        ' replaces the previous one.
        If System.IO.File.Exists(Application.StartupPath + "/ECircular/MixPlan.pdf") = True Then

            ' Before deleting the existing file, the viewer is loaded with "none" so that it no
            ' longer has the old PDF loaded.
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath + "/ECircular/MixPlan.pdf")

            Doc.Save(Application.StartupPath + "/ECircular/MixPlan.pdf")

        Else

            Doc.Save(Application.StartupPath + "/ECircular/MixPlan.pdf")

        End If

        ' Setting src makes the viewer load the freshly saved file.
        AxAcroPDF1.src = Application.StartupPath + "/ECircular/MixPlan.pdf"

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Uses the viewer control and the base name "MixPlan" to save a copy of the document
        ' shown.
        Common.SAVEPDF(AxAcroPDF1, "MixPlan")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SetImage.Visible = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Allimage2()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Copies the picture chosen in the picker onto the cover picture, hides the picker and
        ' rebuilds the PDF.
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

    ''' <summary>
    ''' Steps one position back, never going below 1, then shows the picture for that position.
    ''' Position 1 is the floor, so repeated clicks stay there.
    ''' </summary>
    Private Sub Allimage1()

        ' When countImage is still 0, it is not changed and none of the branches below match, so
        ' the preview keeps its current image.
        If countImage <= 1 Then

        Else

            countImage = countImage - 1

        End If

        ' This mapping from position to picture is repeated in Allimage2. The two lists must stay
        ' identical, or "next" and "previous" will disagree about which picture belongs to a
        ' position.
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
    ''' Steps one position forward, stopping at 47, then shows the picture for that position. From
    ''' 46 it moves to 47 (PicMix13), and further clicks stay on 47.
    ''' </summary>
    Private Sub Allimage2()

        ' 47 is the last position that has a matching branch below.
        If countImage = 47 Then

        Else

            countImage = countImage + 1

        End If

        ' Same position-to-picture table as Allimage1: positions 1-10 PicChil, 11-12 PicWhole,
        ' 13-14 PicTerm, 15-19 PicMoney, 20-34 PicEndo and 35-47 PicMix.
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
    ''' Each of these option handlers rebuilds, saves and reloads the whole PDF, so one change
    ''' rewrites the output file once.
    ''' </summary>
    Private Sub Acopy_CheckedChanged(sender As Object, e As EventArgs) Handles Acopy.CheckedChanged
        addPDFDoc()
    End Sub

    Private Sub Bns_CheckedChanged(sender As Object, e As EventArgs) Handles Bns.CheckedChanged
        addPDFDoc()
    End Sub

    Private Sub SurVal_CheckedChanged(sender As Object, e As EventArgs) Handles SurVal.CheckedChanged
        addPDFDoc()
    End Sub

    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        addPDFDoc()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        addPDFDoc()
    End Sub
End Class
