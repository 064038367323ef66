' Builds a premium and benefit illustration for plan 814 from the customer's age, chosen maturity
' age, yearly budget and a percentage picked in ComboTRH. On load the form fills its pick lists,
' and leaving the age box rebuilds the term and maturity-age choices. The Button2 handler
' validates the inputs and then runs calculate. That method fills DataGridView3 with one row per
' term, splits a fixed 5,000,000 cap across those rows and passes each row to AllCal, which writes
' DataGridView1 and DataGridView2. It then applies tax, appends a totals row and calls HTML.
Partial Public Class So814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form defaults: the title list ends with an empty entry so no title can be chosen,
    ''' and ComboTRH defaults to its highest option.
    ''' </summary>
    Private Sub So814_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Acopy.Checked = True
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        txttitle.Items.Add("")
        txttitle.Text = "Mr."
        Perfect_Agent_Plus.PerFectNew.Module12.FillAgeents(GDComboAgencyCode)

        ' ComboTRH holds a percentage that calculate subtracts from 100 and also passes on to
        ' AllCal, so each entry must parse as a number.
        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "30.9"
    End Sub


    ''' <summary>
    ''' FillPolTerm never reads its argument, so the 14 has no effect on the lists.
    ''' </summary>
    Private Sub txtAge_Leave(sender As Object, e As EventArgs) Handles txtAge.Leave
        FillPolTerm(14)

    End Sub
    ''' <summary>
    ''' Lists terms 12 to 35 whose end age stays at or below 75, then offers maturity ages from all
    ''' but the last ten terms.
    ''' </summary>
    Private Sub FillPolTerm(ByVal plancode As Object)

        Dim start, final, MINVALUE, MAXVALUE As Integer
        ComboPolTerm.Items.Clear()


        start = 12
        MINVALUE = 35
        MAXVALUE = 75


        ' For age 50 the loop keeps terms 12 through 25, since 25 + 50 = 75; non-numeric age text
        ' counts as 0.
        Do While start < (MINVALUE + 1)

            If start + Val(txtAge.Text) <= MAXVALUE Then
                ComboPolTerm.Items.Add(start)
                start = start + 1
            Else
                start = start + 1
            End If
        Loop

        txtFromAge.Items.Clear()

        ' Drops the last ten terms: age 30 keeps 24 terms, so final is 13 and the maturity ages
        ' run from 42 to 55. With fewer than 11 terms, final is negative and the list stays empty.
        final = ComboPolTerm.Items.Count - 11
        For start = 0 To final
            txtFromAge.Items.Add(Val(ComboPolTerm.Items(start).ToString) + Val(txtAge.Text))
        Next
        ' Selects the first maturity age only when one exists; otherwise txtFromAge.Text stays
        ' blank and calculate works with a negative term.
        If txtFromAge.Items.Count > 0 Then
            txtFromAge.SelectedIndex = 0
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The save name is stored before any check, so it changes even when validation fails.
        Common.saveFileName = txtName.Text
        Dim PlanCode, Age, MinAge, MaxAge As Integer
        PlanCode = 814
        MinAge = 8
        MaxAge = 53
        Age = Val(txtAge.Text)
        If txtName.Text = "" Then
            MsgBox("Please Enter Name", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        ElseIf txtAge.Text = "" Then
            MsgBox("Please Enter Age", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        ElseIf txtAge.Text = "0" Then
            MsgBox("Please Enter Age", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        ElseIf (Age >= MinAge And Age <= MaxAge) Then
            PlanCode = 814
        Else
            MsgBox("Please Enter Valid Age Min: " & MinAge & " Max: " & MaxAge, MsgBoxStyle.Critical, q.strCompany)
            Exit Sub

        End If
        If txtYlyPrmBudget.Text = "" Then
            MsgBox("Please Enter Projected Amount", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        ElseIf Val(txtYlyPrmBudget.Text) < 50000 Then
            MsgBox("Please Enter Minimum Projected Amount 50,000", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        calculate()
    End Sub



    ''' <summary>
    ''' Builds two rows, one for the term and one for the term plus ten years, for the amount each
    ''' row covers. Rows are recalculated in place, capped, passed to AllCal, taxed and then
    ''' totalled.
    ''' </summary>
    Private Sub calculate()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        DataGridView3.Rows.Clear()
        Dim PlanCode, PAge, FromAge, ToAge, Prem, PremBudget, projectedAMT As Integer
        ' Converts the yearly budget into a cover amount, rounded to an Integer: 50,000 × 1000 /
        ' 128.18 ≈ 390,076.46, giving 390076.
        projectedAMT = Val(txtYlyPrmBudget.Text) * 1000 / 128.18
        PAge = Val(txtAge.Text)
        PlanCode = 814

        ' Both values equal the chosen maturity age minus the entry age, so each row's columns 1
        ' and 2 hold the same term.
        ToAge = Val(txtFromAge.Text) - Val(txtAge.Text)
        FromAge = Val(txtFromAge.Text) - Val(txtAge.Text)


        Dim strReturn() As Double
        strReturn = perfectDBnew.PlanDB.PCfromMT(814, PAge, ToAge, FromAge, projectedAMT, 40, "No")
        ' Column layout: 0 plan, 1–2 term, 3 age, 4 amount, 5 result 7, 6 result 6, 7 capped
        ' amount filled in later, 8–13 results 0–5, 14–15 results 8–9.
        DataGridView3.Rows.Add("814", ToAge, FromAge, PAge, projectedAMT, strReturn(7), strReturn(6), "", strReturn(0), strReturn(1), strReturn(2), strReturn(3), strReturn(4), strReturn(5), strReturn(8), strReturn(9))


        strReturn = perfectDBnew.PlanDB.PCfromMT(814, PAge, ToAge + 10, FromAge + 10, projectedAMT, 40, "No")
        DataGridView3.Rows.Add("814", ToAge + 10, FromAge + 10, PAge, projectedAMT, strReturn(7), strReturn(6), "", strReturn(0), strReturn(1), strReturn(2), strReturn(3), strReturn(4), strReturn(5), strReturn(8), strReturn(9))

        ' Takes row 1's column 8, which is the longer term's result 0, and reduces it by the
        ' ComboTRH percentage. It then adds 5%, adds that to the budget and converts it with the
        ' same ×1000/128.18 rule; each step rounds to an Integer.
        PremBudget = Val(DataGridView3.Rows(1).Cells(8).Value) * ((100 - CDbl(ComboTRH.Text)) / 100)
        PremBudget = PremBudget * 1.05
        PremBudget = ((Val(txtYlyPrmBudget.Text) + PremBudget) * 1000) / 128.18
        ' Rebuilds the grid so that row 0 uses the enlarged amount while row 1 keeps the plain
        ' projected amount.
        DataGridView3.Rows.Clear()
        strReturn = perfectDBnew.PlanDB.PCfromMT(814, PAge, ToAge, FromAge, PremBudget, 40, "No")
        DataGridView3.Rows.Add("814", ToAge, FromAge, PAge, PremBudget, strReturn(7), strReturn(6), "", strReturn(0), strReturn(1), strReturn(2), strReturn(3), strReturn(4), strReturn(5), strReturn(8), strReturn(9))


        strReturn = perfectDBnew.PlanDB.PCfromMT(814, PAge, ToAge + 10, FromAge + 10, projectedAMT, 40, "No")
        DataGridView3.Rows.Add("814", ToAge + 10, FromAge + 10, PAge, projectedAMT, strReturn(7), strReturn(6), "", strReturn(0), strReturn(1), strReturn(2), strReturn(3), strReturn(4), strReturn(5), strReturn(8), strReturn(9))



        ' Recomputes every row from its own columns 1, 2 and 4, so any later edit to those cells
        ' flows into the result columns.
        For i As Integer = 0 To DataGridView3.Rows.Count - 1

            strReturn = perfectDBnew.PlanDB.PCfromMT(PlanCode, (PAge), (Val(DataGridView3.Rows(i).Cells(1).Value)), (Val(DataGridView3.Rows(i).Cells(2).Value)), (Val(DataGridView3.Rows(i).Cells(4).Value)), 40, "No")
            DataGridView3.Rows(i).Cells(6).Value = strReturn(6)
            DataGridView3.Rows(i).Cells(5).Value = strReturn(7)
            DataGridView3.Rows(i).Cells(8).Value = strReturn(0)
            DataGridView3.Rows(i).Cells(9).Value = strReturn(1)
            DataGridView3.Rows(i).Cells(10).Value = strReturn(2)
            DataGridView3.Rows(i).Cells(11).Value = strReturn(3)
            DataGridView3.Rows(i).Cells(12).Value = strReturn(4)
            DataGridView3.Rows(i).Cells(13).Value = strReturn(5)
            DataGridView3.Rows(i).Cells(14).Value = strReturn(8)
            DataGridView3.Rows(i).Cells(15).Value = strReturn(9)

            Prem = Prem + strReturn(0)

        Next
        Dim pbval, totaldab As Integer

        ' Shares a 5,000,000 cap across the rows in order. With column 6 values of 3,000,000 and
        ' 2,500,000, row 0 gets 3,000,000 in column 7 and row 1 gets the 2,000,000 left over. A
        ' row reached after the cap is used up keeps a blank column 7.
        pbval = 5000000

        totaldab = 0

        For i As Integer = 0 To DataGridView3.Rows.Count - 1

            totaldab = Val(DataGridView3.Rows(i).Cells(6).Value)
            pbval = pbval - totaldab

            If pbval < 0 Then
                If pbval + totaldab < 0 Then
                Else
                    DataGridView3.Rows(i).Cells(7).Value = pbval + totaldab
                End If
            Else
                DataGridView3.Rows(i).Cells(7).Value = totaldab
            End If

        Next

        Dim Term, MITerm, MTVal, PB1984, PBnow As Integer
        Dim tRH As Double
        Term = 0
        PB1984 = 0
        MITerm = 0
        MTVal = 0
        PBnow = 0
        ' Assigning the combo text to a Double converts it, so a non-numeric entry raises an
        ' exception here.
        tRH = ComboTRH.Text
        For i As Integer = 0 To DataGridView3.Rows.Count - 1

            MITerm = Val(DataGridView3.Rows(i).Cells(1).Value)
            Term = Val(DataGridView3.Rows(i).Cells(2).Value)
            PB1984 = Val(DataGridView3.Rows(i).Cells(6).Value)
            PBnow = Val(DataGridView3.Rows(i).Cells(7).Value)
            MTVal = Val(DataGridView3.Rows(i).Cells(8).Value)

            ' Runs before the tax step below, so AllCal receives column 8 untaxed. Column 7's
            ' capped amount is passed alongside column 6; plan code 914 is used here.
            AllCal.GSF_ENDOW814(PlanCode + 100, PAge, MITerm, Term, DOC.Text, 10, PB1984, MTVal, PBnow, "Yes", tRH, 40, "No", "Y", "No", "No", DataGridView1)

        Next
        AllCal.DOsummary(DataGridView1, DataGridView2)
        For i As Integer = 0 To DataGridView3.Rows.Count - 1

            ' Adds the CALDAB results to columns 8–12, scales columns 8–13 by the first-year tax
            ' factor and rounds them. Running this twice would apply tax twice.
            strReturn = perfectDBnew.PlanDB.CALDAB(PlanCode, PAge, Val(DataGridView3.Rows(i).Cells(2).Value), Val(DataGridView3.Rows(i).Cells(7).Value))
            DataGridView3.Rows(i).Cells(8).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(8).Value) + (strReturn(0))) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(9).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(9).Value) + (strReturn(1))) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(10).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(10).Value) + (strReturn(2))) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(11).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(11).Value) + (strReturn(3))) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(12).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(12).Value) + (strReturn(4))) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(13).Value = Math.Round(Val(DataGridView3.Rows(i).Cells(13).Value) * Common.FirstYear_Tax)
        Next

        Dim MIPrem, MIPB1984, MIPBnow, MIMTVal, MIDB, MIDABprem, MIDAB1984, MIDABnow, MIPlusDABprem As Integer

        MIPrem = 0
        MIPB1984 = 0
        MIPBnow = 0
        MIMTVal = 0
        MIDB = 0
        MIDABprem = 0
        MIDAB1984 = 0
        MIDABnow = 0
        MIPlusDABprem = 0
        ' Sums columns 5–13 before the footer is added, so the totals row never counts itself;
        ' blank cells add 0.
        For i As Integer = 0 To (DataGridView3.Rows.Count - 1)
            MIPrem = MIPrem + Val(DataGridView3.Rows(i).Cells(5).Value)
            MIPB1984 = MIPB1984 + Val(DataGridView3.Rows(i).Cells(6).Value)
            MIPBnow = MIPBnow + Val(DataGridView3.Rows(i).Cells(7).Value)
            MIMTVal = MIMTVal + Val(DataGridView3.Rows(i).Cells(8).Value)
            MIDB = MIDB + Val(DataGridView3.Rows(i).Cells(9).Value)
            MIDABprem = MIDABprem + Val(DataGridView3.Rows(i).Cells(10).Value)
            MIDAB1984 = MIDAB1984 + Val(DataGridView3.Rows(i).Cells(11).Value)
            MIDABnow = MIDABnow + Val(DataGridView3.Rows(i).Cells(12).Value)
            MIPlusDABprem = MIPlusDABprem + Val(DataGridView3.Rows(i).Cells(13).Value)
        Next

        DataGridView3.Rows.Add("", "", "", "", "", MIPrem, MIPB1984, MIPBnow, MIMTVal, MIDB, MIDABprem, MIDAB1984, MIDABnow, MIPlusDABprem, "", "")

        ' HTML runs only after all three grids hold their final values.
        HTML()

    End Sub


End Class
