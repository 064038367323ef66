' Builds a yearly commission summary in a second grid and works out an internal rate of return
' from premiums against maturity for the chosen plan. DoSummaryDV2 reads year numbers from the
' first grid, lays out one row per year in the second grid, sums the matching source rows into it
' and appends a totals row. CallAllIRR reads the form fields, annualises the premium and hands the
' cash flows to a plan-specific CalIRR routine. Those routines share the class arrays vals and
' safeHeaven and leave their answer in the IRR field, which CallAllIRR then shows. The other
' handlers filter keystrokes, open the commission chart and upper-case the name box.
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so it works only through the form passed in. Controls.Find searches nested
    ''' containers and the code takes the first match, so F must hold controls named DOC,
    ''' DataGridView1 and DataGridView2, or the (0) index throws.
    ''' </summary>
    Friend Shared Sub DoSummaryDV2(ByVal F As Form)
        Dim DOC As DateTimePicker = F.Controls.Find("DOC", True)(0), DataGridView1 As DataGridView = F.Controls.Find("DataGridView1", True)(0), DataGridView2 As DataGridView = F.Controls.Find("DataGridView2", True)(0)
        Dim scn As String = DOC.Text
        Dim RowSumCount As Integer
        ' need to look through Datagrid to find ending year
        Dim MinusOne As Integer
        ' Firstyear starts at 100 and Maxyear at 0, so a column-1 value becomes the first year
        ' only if it is below 100. With an empty first grid the range runs from 100 to 0, and the
        ' loop below adds no rows.
        Dim Firstyear As Double = 100
        Dim Maxyear As Double = 0
        Dim PolicyYear As Integer
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Cells(1).Value > Maxyear Then
                Maxyear = row.Cells(1).Value
            End If
            If row.Cells(1).Value < Firstyear Then
                Firstyear = row.Cells(1).Value
            End If
        Next
        ' changing commission format
        RowSumCount = 0
        PolicyYear = 0
        MinusOne = 0
        For YearCount As Double = Firstyear To Maxyear
            ' Characters 7 to 10 of the picker text are taken as a starting year, and RowSumCount
            ' adds one per row. A start of Y gives Y, Y+1, Y+2 for year numbers 1, 2, 3.
            PolicyYear = Val(Mid(scn, 7, 4)) + RowSumCount
            ' Each summary row has 11 cells: column 0 is the calendar year, column 1 the year
            ' number, and columns 2 to 10 are blanks filled in below.
            DataGridView2.Rows.Add(PolicyYear, YearCount, "", "", "", "", "", "", "", "", "")
            RowSumCount = RowSumCount + 1
        Next

        Dim CountG As Integer = 0
        Dim CountH As Integer = 0
        Dim CountI As Integer = 0
        Dim CounrJ As Integer = 0
        Dim CountK As Integer = 0
        Dim CountQ As Integer = 0
        Dim CountR As Integer = 0
        Dim CountS As Integer = 0
        Dim CountT As Integer = 0
        For looprows As Integer = 0 To DataGridView2.Rows.Count - 1
            For rowsagain As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Every source row whose year number matches is added in column by column. Two
                ' source rows for year 3 with column-2 values 100 and 50 give 150 in that summary
                ' row.
                If DataGridView2.Item(1, looprows).Value = DataGridView1.Item(1, rowsagain).Value Then

                    DataGridView2.Item(2, looprows).Value = Val(DataGridView2.Item(2, looprows).Value) + Val(DataGridView1.Item(2, rowsagain).Value)
                    DataGridView2.Item(3, looprows).Value = Val(DataGridView2.Item(3, looprows).Value) + Val(DataGridView1.Item(3, rowsagain).Value)
                    DataGridView2.Item(4, looprows).Value = Val(DataGridView2.Item(4, looprows).Value) + Val(DataGridView1.Item(4, rowsagain).Value)
                    DataGridView2.Item(5, looprows).Value = Val(DataGridView2.Item(5, looprows).Value) + Val(DataGridView1.Item(5, rowsagain).Value)
                    DataGridView2.Item(6, looprows).Value = Val(DataGridView2.Item(6, looprows).Value) + Val(DataGridView1.Item(6, rowsagain).Value)
                    DataGridView2.Item(7, looprows).Value = Val(DataGridView2.Item(7, looprows).Value) + Val(DataGridView1.Item(7, rowsagain).Value)
                    DataGridView2.Item(8, looprows).Value = Val(DataGridView2.Item(8, looprows).Value) + Val(DataGridView1.Item(8, rowsagain).Value)
                    DataGridView2.Item(9, looprows).Value = Val(DataGridView2.Item(9, looprows).Value) + Val(DataGridView1.Item(9, rowsagain).Value)
                    ' Column 10 is reset for every matched row. A summary year with no source row
                    ' keeps its blank strings in columns 2 to 10.
                    DataGridView2.Item(10, looprows).Value = 0
                End If
            Next

        Next

        Dim CountTotalAP As Integer = 0
        Dim CountTotalATP1 As Integer = 0
        Dim CountTotalATP2 As Integer = 0
        Dim CountTotalFirst As Integer = 0
        Dim CountTotalRef As Integer = 0
        Dim TotalBalanceFirst As Integer = 0
        ' Index 20 is the 21st row, so the year range must span at least 21 rows. Forcing that
        ' row's columns 4, 6 and 9 to "0" keeps its values out of the totals and out of its
        ' balance.
        DataGridView2(4, 20).Value = "0"
        DataGridView2(6, 20).Value = "0"
        DataGridView2(9, 20).Value = "0"
        For LoopFinal As Integer = 0 To DataGridView2.Rows.Count - 1
            ' The totals are Integers, so each cell value is converted and rounded as it is added.
            CountTotalAP += DataGridView2.Item(4, LoopFinal).Value
            CountTotalATP1 += DataGridView2.Item(5, LoopFinal).Value
            CountTotalATP2 += DataGridView2.Item(6, LoopFinal).Value
            CountTotalFirst += DataGridView2.Item(9, LoopFinal).Value
            ' The balance is column 9 minus column 6. With 500 and 300 it is 200, which is written
            ' to column 10 and counted. With 200 and 300 it is -100, so column 10 keeps its
            ' earlier value and nothing is added to the total.
            TotalBalanceFirst = Val(DataGridView2.Item(9, LoopFinal).Value) - Val(DataGridView2.Item(6, LoopFinal).Value)
            If TotalBalanceFirst >= 0 Then
                DataGridView2.Item(10, LoopFinal).Value = TotalBalanceFirst
                CountTotalRef += DataGridView2.Item(10, LoopFinal).Value
            End If
        Next
        ' The totals row is appended after the loop, so it is never summed into itself.
        DataGridView2.Rows.Add("Total", "", "", "", CountTotalAP, CountTotalATP1, CountTotalATP2, "", "", CountTotalFirst, CountTotalRef)
    End Sub

    '--------------------------------------------------------------------------------
    'button for commission
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' All three fields are needed before the chart is built, and the handler stops with a
        ' message if any is empty.
        If txtSA.Text = "" Or txtPrm.Text = "" Or txtMat.Text = "" Then
            MsgBox("Sum Assured or Premium or Maturity text blank.", MsgBoxStyle.Critical, m.strCompany)
            Return
        End If
        Dim plan As Integer = Val(txtPlan.Text)
        Dim age As Integer = Val(txtAge.Text)
        Dim Term As Integer = Val(CbTerm.Text)
        Dim ppt As Integer = Val(CbPPT.Text)
        Dim Mode As String = Microsoft.VisualBasic.Mid(CbMode.Text, 1, 1)
        Dim CombiBSA As Integer = 0
        ' Per-instalment basic and additional sums are scaled to a yearly figure by instalments
        ' per year. Half-yearly 1000 + 200 gives 2400. A mode letter outside Y, H, Q, E and S
        ' leaves 0.
        If Mode = "Y" Then CombiBSA = (Val(txtYlyBSA.Text) + Val(txtYlyASA.Text)) * 1
        If Mode = "H" Then CombiBSA = (Val(txtHlyBSA.Text) + Val(txtHlyASA.Text)) * 2
        If Mode = "Q" Then CombiBSA = (Val(txtQlyBSA.Text) + Val(txtQlyASA.Text)) * 4
        If Mode = "E" Then CombiBSA = (Val(txtEcsBSA.Text) + Val(txtEcsASA.Text)) * 12
        If Mode = "S" Then CombiBSA = (Val(txtSglBSA.Text) + Val(txtSglASA.Text)) * 1
        ' The DOC slice is the same four-character year text that DoSummaryDV2 reads.
        Dim varMsgArray() As Integer = af.AgentCommissionMSG(plan, Term, ppt, Mid(DOC.Text, 7, 4), CombiBSA)
        Dim varMsgChart As String = af.AgentCommissionChart(plan, Term, ppt, Mid(DOC.Text, 7, 4), CombiBSA)
        ' Only the chart string is shown; the commission form's label gets it before the form is
        ' displayed.
        commission.Label1.Text = varMsgChart
        commission.Show()
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub txtBonus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBonus.KeyPress
        ' Backspace (8) passes. Any other key outside the digits 0-9 (48-57) is swallowed by
        ' setting Handled.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFAB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFAB.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtLoyal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoyal.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            ' The range starts at 46 instead of 48, so '.' and '/' are let through besides digits
            ' and backspace.
            If Asc(e.KeyChar) < 46 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtNane_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNane.KeyUp
        ' Setting the casing on each key release means characters typed from then on are
        ' upper-cased by the box itself.
        txtNane.CharacterCasing = CharacterCasing.Upper
    End Sub
    '--------------------------------------------------------------------------------------------------
    Private Sub CallAllIRR()
        ' IRR is reset first, so a plan number not dispatched below shows 0. Leaving early on a
        ' blank field skips the final assignment and leaves TextBox1 as it was.
        IRR = 0
        If txtPlan.Text = "" Or txtAge.Text = "" Or CbTerm.Text = "" Or CbPPT.Text = "" Or txtSA.Text = "" Or txtPrm.Text = "" Or txtMat.Text = "" Or CbMode.Text = "" Then
            Exit Sub
        End If
        Dim plan As Integer = Val(txtPlan.Text)
        Dim age As Integer = Val(txtAge.Text)
        Dim Term As Integer = Val(CbTerm.Text)
        Dim ppt As Integer = Val(CbPPT.Text)
        Dim Mode As String = Microsoft.VisualBasic.Mid(CbMode.Text, 1, 1)
        Dim Sumassured As Integer = Val(txtSA.Text)
        Dim premium As Integer = Val(txtPrm.Text)
        Dim Maturity As Integer = Val(txtMat.Text)
        Dim AccumPrem As Integer = 0
        ' Unlike the commission figure, the annual premium here also adds the AE field. Quarterly
        ' 500 + 100 + 20 gives 2480.
        If Mode = "Y" Then AccumPrem = Val(txtYlyBSA.Text) + Val(txtYlyASA.Text) + Val(txtYlyAE.Text)
        If Mode = "S" Then AccumPrem = Val(txtSglBSA.Text) + Val(txtSglASA.Text) + Val(txtSglAE.Text)
        If Mode = "H" Then AccumPrem = (Val(txtHlyBSA.Text) + Val(txtHlyASA.Text) + Val(txtHlyAE.Text)) * 2
        If Mode = "Q" Then AccumPrem = (Val(txtQlyBSA.Text) + Val(txtQlyASA.Text) + Val(txtQlyAE.Text)) * 4
        If Mode = "E" Then AccumPrem = (Val(txtEcsBSA.Text) + Val(txtEcsASA.Text) + Val(txtEcsAE.Text)) * 12
        ' The plan tests are separate Ifs, and each plan number reaches at most one routine.
        ' CalIRR_916 takes the premium first and the term second, unlike the others.
        If plan = 914 Or plan = 943 Or plan = 944 Then CalIRR_914(Term, AccumPrem, Maturity)
        If plan = 827 Then CalIRR_827(Term, AccumPrem, Maturity)
        If plan = 915 Then CalIRR_915(Term, AccumPrem, Maturity, Sumassured, age)
        If plan = 916 Then CalIRR_916(AccumPrem, Term, Maturity, Sumassured)
        If plan = 917 Then CalIRR_917(Term, AccumPrem, Maturity)
        ' Plan 818 uses the CalIRR_917 path for single premium and the CalIRR_914 flow layout
        ' otherwise.
        If plan = 818 Then
            If Mode = "S" Then
                CalIRR_917(Term, AccumPrem, Maturity)
            Else
                CalIRR_914(Term, AccumPrem, Maturity)
            End If
        End If
        If plan = 920 Then CalIRR_920(Term, AccumPrem, Maturity, Sumassured)
        If plan = 933 Then CalIRR_914(Term, AccumPrem, Maturity)
        If plan = 921 Then CalIRR_921(Term, AccumPrem, Maturity, Sumassured)

        ' IRR holds either 0 or a percentage string built by the routine that ran.
        TextBox1.Text = IRR
    End Sub

    Private Sub CalIRR_917(ByVal PolTerm, ByVal SP, ByVal MatAmt)

        ' The arguments are not used; every call shows "0%".
        IRR = "0" & "%"
        Exit Sub

    End Sub

    Private Sub CalIRR_920(ByVal polterm As Integer, ByVal AP As Double, ByVal matamt As Double, ByVal sa As Double)
        ' Sizing to 101 gives indices 0 to 101. The roll-forward below writes one slot past the
        ' last cash flow, and that slot must still exist when the last flow sits at index 100.
        ReDim safeHeaven(101)
        ReDim vals(101)
        Dim Xyearly As Integer
        Dim Yrow1 As Short = 0
        Dim Zcol1 As Short = 0
        Dim YendOnZero As Short = 0
        Dim Zrow As Short = 0
        Dim ZtotalPlusMinus As Double = 0
        Dim Yeffective As Short = 0
        Dim Ycycle As Double = 0
        Dim YLastNo As Double = 0
        Dim YLastNoStr As String

        Dim NomCycle As Integer
        'total yearly
        Xyearly = 0
        Dim noyears As Integer = 0
        ' clear all values
        noyears = 0
        Do
            vals(noyears) = 0
            noyears = noyears + 1
        Loop While noyears <= 100

        NomCycle = polterm - 1
        noyears = 0

        Do
            If noyears > 0 Then
                ' The first year's premium is loaded by 1.03625 and later years by 1.018125, each
                ' rounded to a whole number. AP 1000 gives 1036 and then 1018 per year.
                Xyearly = Math.Round(AP * 1.018125)
            Else
                Xyearly = Math.Round(AP * 1.03625)
            End If
            vals(noyears) = Xyearly
            noyears = noyears + 1
        Loop While noyears <= NomCycle

        ' Payouts are subtracted at fixed indices 5, 10 and 15, at 20% of the sum assured each,
        ' and maturity at 20, whatever the term. With sa 100000 and AP 1000, index 5 becomes 1018
        ' - 20000 = -18982.
        vals(5) = vals(5) - (sa * 0.2)
        vals(10) = vals(10) - (sa * 0.2)
        vals(15) = vals(15) - (sa * 0.2)
        vals(20) = vals(20) - matamt

        Zcol1 = 0
        ' This finds the highest index from 1 to 100 holding a nonzero flow. The search treats it
        ' as the final year whose rolled-up value must reach zero. Index 0 is not scanned.
        Do While Zcol1 < 100
            Zcol1 = Zcol1 + 1
            If vals(Zcol1) <> 0 Then
                YendOnZero = Zcol1   'need a end zero column as selected
            End If
        Loop

        Yeffective = 1
        Ycycle = 0
        YLastNo = 1

        ' Every trial rewrites vals in place. The search calls DoSave once beforehand and
        ' BringFromHeaven before each further trial.
        DoSave()
        YLastNoStr = ""
        Do While Yeffective = 1  'if effective = TRUE then do below, this is to find out IRR
            ' The trial rate rises by the current step, starting at 1%. After an overshoot it
            ' drops back one step and the step shrinks tenfold: 1, 0.1, 0.01 and so on.
            Ycycle = Ycycle + YLastNo  'this is irr cycle n + 1
            ZtotalPlusMinus = 0
            Zrow = -1
            'cycle back the effective
            Do While Zrow < YendOnZero - 0
                'ticking row
                Zrow = Zrow + 1
                ' Each year's running value grows by one year at the trial rate and is added into
                ' the next year. Index YendOnZero ends up holding the future value of all flows.
                ' With flows 1000, 1000, -2100 at 5%: 1050, then 2050 × 1.05 = 2152.5, then 52.5
                ' at the end.
                ZtotalPlusMinus = vals(Zrow) * (1 + Ycycle / 100)   ' one year rotate "(1 + i/100^1)
                vals(Zrow + 1) = vals(Zrow + 1) + ZtotalPlusMinus
            Loop
            ' Exactly zero ends the search with this rate. A positive end value means premiums
            ' outgrow the payouts, so the rate is too high and is stepped back. A negative one
            ' keeps climbing. The rate never falls below zero, because it only steps back to a
            ' value already passed.
            If vals(YendOnZero) <> 0 Then
                If vals(YendOnZero) >= 0 Then  ' more positive
                    Ycycle = Ycycle - YLastNo  'previous
                    YLastNo = YLastNo / 10   'new cycle
                    Yrow1 = Yrow1 + 1
                End If
                If Yrow1 <= 5 Then
                    Call BringFromHeaven()
                Else
                    ' exception always change to last one
                    YLastNoStr = Str(Ycycle)
                    ' After the sixth overshoot the step would be 0.000001, and the last rate is
                    ' used. Str puts a leading space before positive numbers, so 7.12345 becomes "
                    ' 7.123" after taking six characters, then " 7.123 %". An exact hit gets "%"
                    ' with no space.
                    IRR = Mid(YLastNoStr, 1, 6) & " %"
                    Exit Do
                End If
            Else
                ' find IRR
                YLastNoStr = Str(Ycycle)
                IRR = Mid(YLastNoStr, 1, 6) & "%"
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' The untyped parameters are late-bound Objects. Premium AP sits at indices 0 to PolTerm-1 and
    ''' the negated maturity at PolTerm. The rest stays zero from the ReDim.
    ''' </summary>
    Private Sub CalIRR_914(ByVal PolTerm, ByVal AP, ByVal MatAmt)
        ReDim safeHeaven(101)
        ReDim vals(101)
        Dim Yrow1 As Short = 0
        Dim Zcol1 As Short = 0
        Dim YpolTermm1 As Integer
        Dim YendOnZero As Short = 0
        Dim Zrow As Short = 0
        Dim ZtotalPlusMinus As Double = 0
        Dim Yeffective As Short = 0
        Dim Ycycle As Double = 0
        Dim YLastNo As Double = 0
        Dim YLastNoStr As String
        Dim NoYears As Integer = 0

        YpolTermm1 = PolTerm - 1
        NoYears = 0
        Do
            vals(NoYears) = AP
            NoYears = NoYears + 1
        Loop While NoYears <= YpolTermm1
        ' Term 10 gives ten premiums at 0 to 9 and the maturity outflow at 10, which the scan
        ' below picks as the final year.
        vals(PolTerm) = 0 - MatAmt

        Zcol1 = 0
        Do While Zcol1 < 100
            Zcol1 = Zcol1 + 1
            If vals(Zcol1) <> 0 Then
                YendOnZero = Zcol1   'need a end zero column as selected
            End If
        Loop
        Yeffective = 1
        Ycycle = 0
        YLastNo = 1

        DoSave()
        YLastNoStr = ""
        Do While Yeffective = 1  'if effective = TRUE then do below, this is to find out IRR
            Ycycle = Ycycle + YLastNo  'this is irr cycle n + 1
            ZtotalPlusMinus = 0
            Zrow = -1
            'cycle back the effective
            Do While Zrow < YendOnZero - 0
                'ticking row
                Zrow = Zrow + 1
                ZtotalPlusMinus = vals(Zrow) * (1 + Ycycle / 100)   ' one year rotate "(1 + i/100^1)
                vals(Zrow + 1) = vals(Zrow + 1) + ZtotalPlusMinus
            Loop
            ' Yrow1 counts only overshoots, so the rate is refined to five decimal places before
            ' the loop gives up. Trials that stay negative do not use up that allowance.
            If vals(YendOnZero) <> 0 Then
                If vals(YendOnZero) >= 0 Then  ' more positive
                    Ycycle = Ycycle - YLastNo  'previous
                    YLastNo = YLastNo / 10   'new cycle
                    Yrow1 = Yrow1 + 1
                End If
                If Yrow1 <= 5 Then
                    'if positive then 23.02 then /10^n find close to 1% that is end if =5
                    Call BringFromHeaven()
                Else
                    ' exception always change to last one
                    'E.g.=25.02-20.02=5.02 then 5.02/(10^n) until REF =6 because Single year instead of 1 D.P
                    YLastNoStr = Str(Ycycle)
                    ' The formatting and the space before % match CalIRR_920.
                    IRR = Mid(YLastNoStr, 1, 6) & " %"
                    Exit Do
                End If
            Else
                ' find IRR
                YLastNoStr = Str(Ycycle)
                IRR = Mid(YLastNoStr, 1, 6) & "%"
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Cash-flow layout and search are the same as CalIRR_914: level premiums to PolTerm-1 and
    ''' maturity as an outflow at PolTerm.
    ''' </summary>
    Private Sub CalIRR_827(ByVal PolTerm, ByVal AP, ByVal MatAmt)
        ReDim safeHeaven(101)
        ReDim vals(101)
        Dim Yrow1 As Short = 0
        Dim Zcol1 As Short = 0
        Dim YpolTermm1 As Integer
        Dim YendOnZero As Short = 0
        Dim Zrow As Short = 0
        Dim ZtotalPlusMinus As Double = 0
        Dim Yeffective As Short = 0
        Dim Ycycle As Double = 0
        Dim YLastNo As Double = 0
        Dim YLastNoStr As String
        Dim NoYears As Integer = 0

        YpolTermm1 = PolTerm - 1
        NoYears = 0
        Do
            vals(NoYears) = AP
            NoYears = NoYears + 1
        Loop While NoYears <= YpolTermm1
        ' PolTerm indexes vals directly, so it must be between 1 and 100 for the final flow to fit
        ' and be found by the scan.
        vals(PolTerm) = 0 - MatAmt

        Zcol1 = 0
        Do While Zcol1 < 100
            Zcol1 = Zcol1 + 1
            If vals(Zcol1) <> 0 Then
                YendOnZero = Zcol1   'need a end zero column as selected
            End If
        Loop
        Yeffective = 1
        Ycycle = 0
        YLastNo = 1

        DoSave()
        YLastNoStr = ""
        Do While Yeffective = 1  'if effective = TRUE then do below, this is to find out IRR
            Ycycle = Ycycle + YLastNo  'this is irr cycle n + 1
            ZtotalPlusMinus = 0
            Zrow = -1
            'cycle back the effective
            Do While Zrow < YendOnZero - 0
                'ticking row
                Zrow = Zrow + 1
                ZtotalPlusMinus = vals(Zrow) * (1 + Ycycle / 100)   ' one year rotate "(1 + i/100^1)
                vals(Zrow + 1) = vals(Zrow + 1) + ZtotalPlusMinus
            Loop
            If vals(YendOnZero) <> 0 Then
                If vals(YendOnZero) >= 0 Then  ' more positive
                    Ycycle = Ycycle - YLastNo  'previous
                    YLastNo = YLastNo / 10   'new cycle
                    Yrow1 = Yrow1 + 1
                End If
                If Yrow1 <= 5 Then
                    'if positive then 23.02 then /10^n find close to 1% that is end if =5
                    Call BringFromHeaven()
                Else
                    ' exception always change to last one
                    'E.g.=25.02-20.02=5.02 then 5.02/(10^n) until REF =6 because Single year instead of 1 D.P
                    YLastNoStr = Str(Ycycle)
                    IRR = Mid(YLastNoStr, 1, 6) & " %"
                    Exit Do
                End If
            Else
                ' find IRR
                YLastNoStr = Str(Ycycle)
                IRR = Mid(YLastNoStr, 1, 6) & "%"
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' The arrays are one slot longer than in CalIRR_920. Flow values are still cleared only up to
    ''' index 100, and the ReDim already leaves the rest zero.
    ''' </summary>
    Private Sub CalIRR_921(ByVal polterm As Integer, ByVal AP As Double, ByVal matamt As Double, ByVal sa As Double)
        ReDim safeHeaven(102)
        ReDim vals(102)
        Dim Xyearly As Integer
        Dim Yrow1 As Short = 0
        Dim Zcol1 As Short = 0
        Dim YendOnZero As Short = 0
        Dim Zrow As Short = 0
        Dim ZtotalPlusMinus As Double = 0
        Dim Yeffective As Short = 0
        Dim Ycycle As Double = 0
        Dim YLastNo As Double = 0
        Dim YLastNoStr As String

        Dim NomCycle As Integer
        'total yearly
        Xyearly = 0
        Dim noyears As Integer = 0
        ' clear all values
        noyears = 0
        Do
            vals(noyears) = 0
            noyears = noyears + 1
        Loop While noyears <= 100

        NomCycle = polterm - 1
        noyears = 0

        Do
            If noyears > 0 Then
                ' The premium loading is the same as CalIRR_920: 1.03625 in the first year and
                ' 1.018125 after, each rounded.
                Xyearly = Math.Round(AP * 1.018125)
            Else
                Xyearly = Math.Round(AP * 1.03625)
            End If
            vals(noyears) = Xyearly
            noyears = noyears + 1
        Loop While noyears <= NomCycle

        ' Four payouts of 15% of the sum assured at indices 5, 10, 15 and 20, with maturity at 25.
        ' With sa 100000 each payout is 15000.
        vals(5) = vals(5) - (sa * 0.15)
        vals(10) = vals(10) - (sa * 0.15)
        vals(15) = vals(15) - (sa * 0.15)
        vals(20) = vals(20) - (sa * 0.15)
        vals(25) = vals(25) - matamt

        Zcol1 = 0
        Do While Zcol1 < 100
            Zcol1 = Zcol1 + 1
            If vals(Zcol1) <> 0 Then
                YendOnZero = Zcol1   'need a end zero column as selected
            End If
        Loop

        Yeffective = 1
        Ycycle = 0
        YLastNo = 1

        DoSave()
        YLastNoStr = ""
        Do While Yeffective = 1  'if effective = TRUE then do below, this is to find out IRR
            Ycycle = Ycycle + YLastNo  'this is irr cycle n + 1
            ZtotalPlusMinus = 0
            Zrow = -1
            'cycle back the effective
            Do While Zrow < YendOnZero - 0
                'ticking row
                Zrow = Zrow + 1
                ZtotalPlusMinus = vals(Zrow) * (1 + Ycycle / 100)   ' one year rotate "(1 + i/100^1)
                vals(Zrow + 1) = vals(Zrow + 1) + ZtotalPlusMinus
            Loop
            If vals(YendOnZero) <> 0 Then
                If vals(YendOnZero) >= 0 Then  ' more positive
                    Ycycle = Ycycle - YLastNo  'previous
                    YLastNo = YLastNo / 10   'new cycle
                    Yrow1 = Yrow1 + 1
                End If
                ' As in the other routines, BringFromHeaven runs before the next trial while fewer
                ' than six overshoots have occurred.
                If Yrow1 <= 5 Then
                    Call BringFromHeaven()
                Else
                    ' exception always change to last one
                    YLastNoStr = Str(Ycycle)
                    IRR = Mid(YLastNoStr, 1, 6) & " %"
                    Exit Do
                End If
            Else
                ' find IRR
                YLastNoStr = Str(Ycycle)
                ' An exact zero end value gives the rate with "%" and no space. The routine then
                ' leaves, and CallAllIRR writes IRR to TextBox1.
                IRR = Mid(YLastNoStr, 1, 6) & "%"
                Exit Do
            End If
        Loop
    End Sub


End Class
