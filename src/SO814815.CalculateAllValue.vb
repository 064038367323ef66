' Builds a multi-row illustration for plan 814 or 815 on this form and draws a cover image. The
' button handler picks the plan's age limits and fills txtAmount from AllCal.SOcalMat. It then
' checks the inputs, and only if every check passes does it run CalculateAllValue followed by
' GoPresent. CalculateAllValue rebuilds DataGridView3 with one row per age from From up to To
' minus SO plus one, fills each row from perfectDBnew.PlanDB lookups, passes the rows to the
' AllCal endowment routines that write DataGridView1, summarises that into DataGridView2, and
' appends a totals row. Grid columns are addressed by index, so every step shares one column
' order.
Imports Perfect_Agent_Plus.Common
Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' The 814 limits are the defaults, and only the exact text 815 switches to the 815 range.
        Dim Plan As Integer = 814
        Dim MinAge As Integer = 8
        Dim MaxAge As Integer = 55
        If txtPlan.Text = "815" Then
            Plan = 815
            MinAge = 18
            MaxAge = 50
        End If


        ' txtAmount is filled before any check, so it changes even when a later check stops the
        ' run; CalculateAllValue later prices the last row on this amount.
        txtAmount.Text = AllCal.SOcalMat(Val(txtYlyPrmBudget.Text), Val(txtSO.Text))

        Dim Age As Integer = Val(txtAge.Text)

        If txtName.Text = "" Then
            MsgBox("Please Enter Name", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        ' saveFileName is set as soon as a name exists, before the remaining checks run.
        saveFileName = txtName.Text

        If txtAge.Text = "" Then
            MsgBox("Please Enter Age", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        Else
            ' Only the literal text 0 is caught here. Other non-numeric text gives zero through
            ' Val and then fails the range test, e.g. plan 815 with age 17 shows "Min: 18 Max:
            ' 50".
            If txtAge.Text = "0" Then
                MsgBox("Please Enter Age", MsgBoxStyle.Critical, q.strCompany)
                Exit Sub
            Else
                If Age >= MinAge And Age <= MaxAge Then
                    Plan = 814
                Else
                    MsgBox("Please Enter Valid Age Min: " & MinAge & " Max: " & MaxAge, MsgBoxStyle.Critical, q.strCompany)
                    Exit Sub
                End If
            End If
        End If

        If txtYlyPrmBudget.Text = "" Then
            MsgBox("Please Enter Annuity Amount", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        If txtFromAge.Text = "" Then
            MsgBox("Please Enter From Age", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        If txtToAge.Text = "" Then
            MsgBox("Please Enter To Age", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        ' Equal From and To ages are accepted. The last SO years leave the row range, so at least
        ' one policy row must remain.
        If Val(txtFromAge.Text) <= Val(txtToAge.Text) And Val(txtFromAge.Text) <= Val(txtToAge.Text) - Val(txtSO.Text) + 1 Then
            Plan = 814
        Else
            MsgBox("Please Enter Valid Age Min And Max Age ", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If

        CalculateAllValue()

        GoPresent()
    End Sub


    Private Sub CalculateAllValue()

        ' All three grids are cleared, so repeated clicks rebuild the rows instead of appending to
        ' them.
        DataGridView3.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim Age As Integer = Val(txtAge.Text)

        Dim RowAge As Integer
        Dim FromAge As Integer = Val(txtFromAge.Text)
        ' The upper row age leaves room for the SO years, e.g. From 30, To 40 and SO 5 give rows
        ' for ages 30 to 36, which is seven rows.
        Dim ToAge As Integer = Val(txtToAge.Text) - Val(txtSO.Text) + 1
        Dim Total As Integer = 0
        Dim New_ANNUITY_PREMIUM As Integer = Val(txtYlyPrmBudget.Text)
        Dim init As Integer
        Dim Plan As Integer = 814

        Dim ls_BI_Output As String

        Dim z As Integer

        Dim PM As Integer ' Policy Year Maturity
        Dim AR As Integer ' Age Maturity

        Dim abc1 As String

        Dim i As Integer

        Dim thr As Integer

        Dim All_Total_Premium As Integer
        Dim Year_to_wop As Integer

        If txtPlan.Text = "815" Then
            Plan = 815
        End If

        For RowAge = FromAge To ToAge
            ' Total is the number of years from the entered age to the row age, and it is stored
            ' in both term columns 1 and 2.
            Total = RowAge - Age
            ' The premium grows by the inflation rate before its row is added, so even the first
            ' row is raised. The Integer variable rounds each step, e.g. 10000 at 5% gives 10500
            ' and then 11025.
            New_ANNUITY_PREMIUM = New_ANNUITY_PREMIUM + New_ANNUITY_PREMIUM * Val(txtinflationrate.Text) / 100
            Me.DataGridView3.Rows.Add(Plan, Total, Total, Age, New_ANNUITY_PREMIUM, "", "", "", "", "", "", "", "", "", "", "", "N/A")
        Next
        ' ** GET PC ADB CPA from here ****

        Dim Zbasic_PUA_ANN As Integer = 0
        ' In this first pass, the V(0) of every row is totalled into Zbasic_PUA_ANN, which the
        ' next loop spreads back over the rows.
        For i = 0 To DataGridView3.Rows.Count - 1

            Dim V() As Double = perfectDBnew.PlanDB.PCfromMT(Plan, Age, Val(DataGridView3.Rows(i).Cells(1).Value), Val(DataGridView3.Rows(i).Cells(2).Value), Val(DataGridView3.Rows(i).Cells(4).Value), 40, "No")
            DataGridView3.Rows(i).Cells(5).Value = V(7)
            DataGridView3.Rows(i).Cells(8).Value = V(0)
            Zbasic_PUA_ANN += V(0)
        Next
        init = 0
        ' Each row's premium is raised by the V(0) values of itself and every later row, e.g. with
        ' V(0) values of 100, 200 and 300 the rows gain 600, 500 and 300.
        For z = 0 To DataGridView3.Rows.Count - 1

            init = Zbasic_PUA_ANN
            DataGridView3.Rows(z).Cells(4).Value = Val(DataGridView3.Rows(z).Cells(4).Value) + init
            Zbasic_PUA_ANN -= Val(DataGridView3.Rows(z).Cells(8).Value)

        Next


        Dim drMin As Integer

        For i = 0 To DataGridView3.Rows.Count - 1
            Dim V() As Double
            ' Every row but the last is priced again on its raised premium, while the last row is
            ' priced on txtAmount instead.
            If i < Val(DataGridView3.Rows.Count - 1) Then

                V = perfectDBnew.PlanDB.PCfromMT(Plan, Age, Val(DataGridView3.Rows(i).Cells(1).Value), Val(DataGridView3.Rows(i).Cells(2).Value), Val(DataGridView3.Rows(i).Cells(4).Value), 40, "No")
            Else

                V = perfectDBnew.PlanDB.PCfromMT(Plan, Age, Val(DataGridView3.Rows(i).Cells(1).Value), Val(DataGridView3.Rows(i).Cells(2).Value), Val(txtAmount.Text), 40, "No")

            End If
            ' Cell 8 is overwritten below with the repriced V(0), and the dividend loop reads that
            ' value before the tax step changes it.
            DataGridView3.Rows(i).Cells(6).Value = V(6)
            DataGridView3.Rows(i).Cells(5).Value = V(7)


            DataGridView3.Rows(i).Cells(8).Value = V(0)
            DataGridView3.Rows(i).Cells(9).Value = V(1)
            DataGridView3.Rows(i).Cells(10).Value = V(2)
            DataGridView3.Rows(i).Cells(11).Value = V(3)
            DataGridView3.Rows(i).Cells(12).Value = V(4)
            DataGridView3.Rows(i).Cells(13).Value = V(5)
            DataGridView3.Rows(i).Cells(14).Value = V(8)
            ' Priced as 814/815, which Bonus2013 does not know; the rate shown is 914/915's, as in the cash flow.
            DataGridView3.Rows(i).Cells(15).Value = m.Bonus2013(Val(DataGridView3.Rows(i).Cells(1).Value), Plan + 100)

            Zbasic_PUA_ANN += V(0)
        Next


        ' Calculation of Received from PC
        Dim Acl_PC As Integer = 5000000
        Dim Sum_of_PC As Integer = 0
        ' Acl_PC caps at 5,000,000 the total of column 6 that is carried into column 7. Rows of
        ' 3,000,000, 3,000,000 and 1,000,000 give 3,000,000, 2,000,000 and a blank, and a row that
        ' brings the balance exactly to zero is carried in full.
        For i = 0 To DataGridView3.Rows.Count - 1

            Sum_of_PC = Val(DataGridView3.Rows(i).Cells(6).Value)
            Acl_PC = Acl_PC - Sum_of_PC
            If Acl_PC < 0 Then

                If Acl_PC + Sum_of_PC < 0 Then

                Else
                    DataGridView3.Rows(i).Cells(7).Value = (Acl_PC + Sum_of_PC)

                End If
            Else

                DataGridView3.Rows(i).Cells(7).Value = Sum_of_PC

            End If

        Next


        'New Calculations of Dividends Endowment for 814, 815 Plan

        Dim i_BaseCalYear As Integer = 0
        Dim i_BaseCalMonth As Integer = 0
        Dim i_Year As Integer = 0
        Dim i_Month As Integer = 0
        Dim Rate40 As Integer = 0
        Dim d_BaseCalDay As Integer

        Dim d_RateFromTRH As Double
        ' The combo text is converted implicitly, so it must be numeric or the conversion throws.
        d_RateFromTRH = ComboTRH.Text

        For i = 0 To DataGridView3.Rows.Count - 1

            i_BaseCalYear = Val(DataGridView3.Rows(i).Cells(1).Value)
            i_BaseCalMonth = Val(DataGridView3.Rows(i).Cells(2).Value)

            ' Despite their names, i_Year and i_Month take columns 6 and 7, and Rate40 takes the
            ' untaxed column 8 value rounded to Integer.
            i_Year = Val(DataGridView3.Rows(i).Cells(6).Value)
            i_Month = Val(DataGridView3.Rows(i).Cells(7).Value)
            Rate40 = Val(DataGridView3.Rows(i).Cells(8).Value)


            ' Every row but the last passes 1 where the last row passes the SO years. All calls
            ' use the plan number plus 100 and append to DataGridView1.
            If i < Val(DataGridView3.Rows.Count - 1) Then
                If txtPlan.Text = "815" Then
                    Call AllCal.GSF_ENDOW815(Plan + 100, Age, i_BaseCalYear, i_BaseCalMonth, DOC.Text, 1, i_Year, Rate40, i_Month, "Yes", d_RateFromTRH, 40, "No", "Y", "No", "No", DataGridView1)

                Else
                    Call AllCal.GSF_ENDOW814(Plan + 100, Age, i_BaseCalYear, i_BaseCalMonth, DOC.Text, 1, i_Year, Rate40, i_Month, "Yes", d_RateFromTRH, 40, "No", "Y", "No", "No", DataGridView1)

                End If

            Else
                If txtPlan.Text = "815" Then
                    Call AllCal.GSF_ENDOW815(Plan + 100, Age, i_BaseCalYear, i_BaseCalMonth, DOC.Text, Val(txtSO.Text), i_Year, Rate40, i_Month, "Yes", d_RateFromTRH, 40, "No", "Y", "No", "No", DataGridView1)

                Else
                    Call AllCal.GSF_ENDOW814(Plan + 100, Age, i_BaseCalYear, i_BaseCalMonth, DOC.Text, Val(txtSO.Text), i_Year, Rate40, i_Month, "Yes", d_RateFromTRH, 40, "No", "Y", "No", "No", DataGridView1)

                End If
            End If


        Next

        ' Runs once, after every row has been written, and turns DataGridView1 into DataGridView2.
        Call AllCal.DOsummary(DataGridView1, DataGridView2)

        For i = 0 To DataGridView3.Rows.Count - 1


            Dim MT1() As Double

            ' calDAB uses term column 2 and the capped column 7. Columns 8 to 12 then each add
            ' their MT1 part before being scaled by FirstYear_Tax, while column 13 is only scaled,
            ' and Math.Round rounds halves to even.
            MT1 = perfectDBnew.PlanDB.calDAB(Plan, Age, Val(DataGridView3.Rows(i).Cells(2).Value), Val(DataGridView3.Rows(i).Cells(7).Value))


            'MATURITY BONUS AMOUNT************************
            DataGridView3.Rows(i).Cells(8).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(8).Value) + MT1(0)) * FirstYear_Tax)


            DataGridView3.Rows(i).Cells(9).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(9).Value) + MT1(1)) * FirstYear_Tax)

            DataGridView3.Rows(i).Cells(10).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(10).Value) + MT1(2)) * FirstYear_Tax)

            DataGridView3.Rows(i).Cells(11).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(11).Value) + MT1(3)) * FirstYear_Tax)

            DataGridView3.Rows(i).Cells(12).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(12).Value) + MT1(4)) * FirstYear_Tax)

            DataGridView3.Rows(i).Cells(13).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(13).Value)) * FirstYear_Tax)
        Next


        Dim pqr1 As Integer = 0
        Dim pqr5 As Integer = 0
        Dim pqr3 As Integer = 0
        Dim pqr4 As Integer = 0
        Dim pqrmtbd As Integer = 0
        Dim pqrtotal As Integer = 0
        Dim pqr9new As Integer = 0
        Dim pqr_basic_maturity_amount As Integer = 0
        Dim pqr11new As Integer = 0

        ' Totals are summed before the totals row is added, so that row is not counted in its own
        ' sums.
        For i = 0 To DataGridView3.Rows.Count - 1

            pqr1 += Val(DataGridView3.Rows(i).Cells(5).Value)
            pqr5 += Val(DataGridView3.Rows(i).Cells(6).Value)
            pqr3 += Val(DataGridView3.Rows(i).Cells(7).Value)
            pqr4 += Val(DataGridView3.Rows(i).Cells(8).Value)

            pqrmtbd += Val(DataGridView3.Rows(i).Cells(9).Value)
            pqrtotal += Val(DataGridView3.Rows(i).Cells(10).Value)
            pqr9new += Val(DataGridView3.Rows(i).Cells(11).Value)
            pqr_basic_maturity_amount += Val(DataGridView3.Rows(i).Cells(12).Value)
            pqr11new += Val(DataGridView3.Rows(i).Cells(13).Value)
        Next


        ' The last policy row's label changes from N/A to the SO years. The Click checks ensure at
        ' least one row exists here.
        DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(16).Value = txtSO.Text & " Years"
        Me.DataGridView3.Rows.Add("", "", "", "", "", pqr1, pqr5, pqr3, pqr4, pqrmtbd, pqrtotal, pqr9new, pqr_basic_maturity_amount, pqr11new, "", "", "")

        ShowTwoParts()

    End Sub


    ''' <summary>
    ''' Composes a 735 by 917 cover: a YellowGreen background overlaid with the same-sized top-left
    ''' region of images.R1.Image, copied pixel for pixel.
    ''' </summary>
    Private Sub Coverimag()
        Dim img As Image = images.PicWhole1.Image


        Dim BmCover As New Bitmap(735, 917)
        Dim gfxCover As Graphics = Graphics.FromImage(BmCover)
        gfxCover.Clear(Color.YellowGreen)
        Dim myPenCover As New System.Drawing.Pen(Color.Black, 2)
        Dim YellowPen As New System.Drawing.Pen(Color.Yellow, 17)

        Dim bmppic11 As New Bitmap(735, 917)
        Using gfx = Graphics.FromImage(bmppic11)
            Dim cropRec As Rectangle = New Rectangle(0, 0, 735, 917) ' From, Width, Height
            Dim destRec2 As Rectangle = New Rectangle(0, 0, 735, 917) ' From, Width, Height
            gfx.DrawImage(images.R1.Image, destRec2, cropRec, GraphicsUnit.Pixel)
        End Using
        gfxCover.DrawImage(bmppic11, 0, 0, 735, 917)
        gfxCover.Dispose()
        myPenCover.Dispose()
        YellowPen.Dispose()
        bmppic11.Dispose()
        ' The new bitmap is shown first and the old one is disposed afterwards, so the picture box
        ' never holds a disposed image. BmCover itself is not disposed, because PicCover now uses
        ' it.
        Dim oldCover As Image = PicCover.Image
        PicCover.Image = BmCover
        If oldCover IsNot Nothing Then oldCover.Dispose()
    End Sub


End Class
