' Quotes a combined cover that splits one chosen total sum assured between a base plan (814, 815,
' 820 or 821) and plan 822, then builds a year-by-year illustration from it. Control runs through
' a chain of control events. A birth date or age fills the plans allowed for that age, and a plan
' choice fills the term and premium-paying term. That text fills the sum-assured list, and
' choosing a sum splits it and calls CalPremium, which writes two plan rows and a total row into
' DVPlan and fills the benefit boxes. Button2 then expands DVPlan into per-year rows in
' DataGridView1 (SecoundRound), merges them by year value into DataGridView2 (ThirdRound) and
' shows the presentation form.
Imports Perfect_Agent_Plus.AllCal
Imports Perfect_Agent_Plus.Common
Public Class HigherRiskCover

    ''' <summary>
    ''' Splits the chosen total into txtSAONE (base plan) and txtSA822 (plan 822), and each listed
    ''' pair adds back to the total, e.g. 1100000 gives 400000 + 700000. From 700000 up, each 100000
    ''' step raises one of the two parts in turn, and txtSA822 never drops below 600000.
    ''' </summary>
    Private Sub txtHrSA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHrSA.SelectedIndexChanged
        ' Empty text, as after Items.Clear, skips both the split and the premium recalculation.
        If txtHrSA.Text = "" Then
        Else
            If txtHrSA.Text = "700000" Then
                txtSAONE.Text = 100000
                txtSA822.Text = 600000
            End If
            If txtHrSA.Text = "800000" Then
                txtSAONE.Text = 200000
                txtSA822.Text = 600000
            ElseIf txtHrSA.Text = "900000" Then
                txtSAONE.Text = 300000
                txtSA822.Text = 600000
            ElseIf txtHrSA.Text = "1000000" Then
                txtSAONE.Text = 400000
                txtSA822.Text = 600000
            ElseIf txtHrSA.Text = "1100000" Then
                txtSAONE.Text = 400000
                txtSA822.Text = 700000
            ElseIf txtHrSA.Text = "1200000" Then
                txtSAONE.Text = 500000
                txtSA822.Text = 700000
            ElseIf txtHrSA.Text = "1300000" Then
                txtSAONE.Text = 500000
                txtSA822.Text = 800000
            ElseIf txtHrSA.Text = "1400000" Then
                txtSAONE.Text = 600000
                txtSA822.Text = 800000
            ElseIf txtHrSA.Text = "1500000" Then
                txtSAONE.Text = 600000
                txtSA822.Text = 900000
            ElseIf txtHrSA.Text = "1600000" Then
                txtSAONE.Text = 700000
                txtSA822.Text = 900000
            ElseIf txtHrSA.Text = "1700000" Then
                txtSAONE.Text = 700000
                txtSA822.Text = 1000000
            ElseIf txtHrSA.Text = "1800000" Then
                txtSAONE.Text = 800000
                txtSA822.Text = 1000000
            ElseIf txtHrSA.Text = "1900000" Then
                txtSAONE.Text = 800000
                txtSA822.Text = 1100000
            ElseIf txtHrSA.Text = "2000000" Then
                txtSAONE.Text = 900000
                txtSA822.Text = 1100000
            ElseIf txtHrSA.Text = "2100000" Then
                txtSAONE.Text = 900000
                txtSA822.Text = 1200000
            ElseIf txtHrSA.Text = "2200000" Then
                txtSAONE.Text = 1000000
                txtSA822.Text = 1200000
            ElseIf txtHrSA.Text = "2300000" Then
                txtSAONE.Text = 1000000
                txtSA822.Text = 1300000
            ElseIf txtHrSA.Text = "2400000" Then
                txtSAONE.Text = 1100000
                txtSA822.Text = 1300000
            ElseIf txtHrSA.Text = "2500000" Then
                txtSAONE.Text = 1100000
                txtSA822.Text = 1400000
            ElseIf txtHrSA.Text = "2600000" Then
                txtSAONE.Text = 1200000
                txtSA822.Text = 1400000
            ElseIf txtHrSA.Text = "2700000" Then
                txtSAONE.Text = 1200000
                txtSA822.Text = 1500000
            ElseIf txtHrSA.Text = "2800000" Then
                txtSAONE.Text = 1300000
                txtSA822.Text = 1500000
            ElseIf txtHrSA.Text = "2900000" Then
                txtSAONE.Text = 1300000
                txtSA822.Text = 1600000
            ElseIf txtHrSA.Text = "3000000" Then
                txtSAONE.Text = 1400000
                txtSA822.Text = 1600000
            ElseIf txtHrSA.Text = "3100000" Then
                txtSAONE.Text = 1400000
                txtSA822.Text = 1700000
            ElseIf txtHrSA.Text = "3200000" Then
                txtSAONE.Text = 1500000
                txtSA822.Text = 1700000
            ElseIf txtHrSA.Text = "3300000" Then
                txtSAONE.Text = 1500000
                txtSA822.Text = 1800000
            ElseIf txtHrSA.Text = "3400000" Then
                txtSAONE.Text = 1600000
                txtSA822.Text = 1800000
            ElseIf txtHrSA.Text = "3500000" Then
                txtSAONE.Text = 1600000
                txtSA822.Text = 1900000
            ElseIf txtHrSA.Text = "3600000" Then
                txtSAONE.Text = 1700000
                txtSA822.Text = 1900000
            ElseIf txtHrSA.Text = "3700000" Then
                txtSAONE.Text = 1700000
                txtSA822.Text = 2000000
            ElseIf txtHrSA.Text = "3800000" Then
                txtSAONE.Text = 1800000
                txtSA822.Text = 2000000
            ElseIf txtHrSA.Text = "3900000" Then
                txtSAONE.Text = 1800000
                txtSA822.Text = 2100000
            ElseIf txtHrSA.Text = "4000000" Then
                txtSAONE.Text = 1900000
                txtSA822.Text = 2100000
            ElseIf txtHrSA.Text = "4100000" Then
                txtSAONE.Text = 1900000
                txtSA822.Text = 2200000
            ElseIf txtHrSA.Text = "4200000" Then
                txtSAONE.Text = 2000000
                txtSA822.Text = 2200000
            ElseIf txtHrSA.Text = "4300000" Then
                txtSAONE.Text = 2000000
                txtSA822.Text = 2300000
            ElseIf txtHrSA.Text = "4400000" Then
                txtSAONE.Text = 2100000
                txtSA822.Text = 2300000
            ElseIf txtHrSA.Text = "4500000" Then
                txtSAONE.Text = 2100000
                txtSA822.Text = 2400000
            ElseIf txtHrSA.Text = "4600000" Then
                txtSAONE.Text = 2200000
                txtSA822.Text = 2400000
            End If
            ' Text that matches no branch leaves both split boxes as they were, but CalPremium
            ' still runs on their current values.
            CalPremium()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DVPlan from the form inputs. It adds a row for the base plan priced by calMt and
    ''' calDAB, a row for plan 822 priced by Pre_Cal, and a Total row. It then fills the benefit
    ''' boxes and txtTotal for the base plan. It also clears both ledger grids, so any earlier
    ''' Button2 output is dropped whenever an input changes.
    ''' </summary>
    Private Sub CalPremium()
        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        ' Val gives 0 for empty or non-numeric text, so missing inputs reach the pricing calls as
        ' zero instead of failing here.
        Dim CalAge As Integer = Val(txtAge.Text)
        Dim FirstSumAssurd As Integer = Val(txtSAONE.Text)
        Dim SecoundSumAssurd As Integer = Val(txtSA822.Text)
        Dim Term As Integer = Val(cbTerm.Text)
        Dim PPT As Integer = Val(txtPPT.Text)
        ' The plan number is the first three characters of the combo text, e.g. "820 New Money
        ' Back Plan-20" gives 820.
        Dim PlanNo As Integer = Val(Mid(CbPlan.Text, 1, 3))

        ' Plans 820 and 821 have fixed terms, so cbTerm is overridden here. This holds even when
        ' CalPremium runs before cbTerm has a selection.
        If PlanNo = 820 Then
            Term = 20
        End If
        If PlanNo = 821 Then
            Term = 25
        End If
        Dim MT As Double() = Nothing
        ' Pricing for the base plan uses the plan number plus 100, e.g. 814 is priced as 914; the
        ' remaining arguments are fixed values.
        MT = calMt(PlanNo + 100, CalAge, Term, PPT, FirstSumAssurd, 40, "NO", 0, "No", 0, "No")
        Dim DAB As Double() = Nothing
        DAB = calDAB(PlanNo + 100, CalAge, Term, PPT, FirstSumAssurd)

        Dim SS As String = "Yes"
        Dim MODE As String = "Yearly"
        Dim Bonus As String = "0"
        Dim BonusCg As String = "No"
        Dim DOCDate As String = DOC.Text

        Dim TAXX As String = ComboTRH.Text

        ' FSAT is the first-year taxed amount divided by 365 and rounded, kept as a string; the
        ' Total row later turns it back into a number with Val.
        Dim FSAT As String = Math.Round((MT(0) + DAB(0)) * FirstYear_Tax / 365)

        ' The column order here is what SecoundRound and Button2 read back by index: 0 plan, 1
        ' age, 2 term, 3 premium-paying term, 4 DOC text, 5 the constant 1, 6 MT(6), 7 MT(0), 8
        ' DAB(5), 11 mode, 12 bonus, 14–17 taxed amounts, 19 FSAT, 22 title, 23 name.
        DVPlan.Rows.Add(PlanNo, CalAge, Term, PPT, DOCDate, 1, MT(6), MT(0), DAB(5), SS, TAXX, MODE, Bonus, BonusCg, Math.Round((MT(0) + DAB(0)) * FirstYear_Tax), Math.Round((MT(1) + DAB(1)) * FirstYear_Tax), Math.Round((MT(2) + DAB(2)) * FirstYear_Tax), Math.Round((MT(4) + DAB(4)) * FirstYear_Tax), 0, FSAT, MT(8), MT(9), txttitle.Text, txtName.Text, 0)

        Dim PRE822 As Double()
        ' Plan 822 is priced under code 922, and its term is passed as both the term and the
        ' premium-paying term.
        PRE822 = Pre_Cal(922, CalAge, Term, Term, SecoundSumAssurd)

        Dim SST As String = Math.Round(PRE822(0) * FiserYear_Tax822 / 365)

        ' Column 8 is 0 on this row, which later makes SecoundRound pass withDAB "NO" for plan
        ' 822.
        DVPlan.Rows.Add(822, CalAge, Term, Term, DOCDate, 1, SecoundSumAssurd, PRE822(0), 0, SS, TAXX, MODE, Bonus, BonusCg, Math.Round(PRE822(0) * FiserYear_Tax822), Math.Round(PRE822(1) * FiserYear_Tax822), 0, 0, 0, SST, 0, 0, txttitle.Text, txtName.Text, 0)

        ' The DataGridView indexer is (column, row), so DVPlan(14, 0) and DVPlan(14, 1) are column
        ' 14 of the two plan rows. Column 6 adds both sum-assured parts, which equals the chosen
        ' txtHrSA value for every listed entry.
        DVPlan.Rows.Add("Total", "", "", "", "", "", FirstSumAssurd + SecoundSumAssurd, "", DAB(5), "", "", "", "", "", DVPlan(14, 0).Value + DVPlan(14, 1).Value, DVPlan(15, 0).Value + DVPlan(15, 1).Value, "0", "0", "0", Val(FSAT) + Val(SST), "", "", "", "", "")
        ' Colours every row except the last one in the collection.
        For i = 0 To DVPlan.Rows.Count - 2 Step 1
            DVPlan.Rows(i).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Next

        ' Exactly one of these four blocks runs for a listed plan. Each sets the six benefit boxes
        ' and then recomputes txtTotal from them.
        If PlanNo = 814 Then
            txtFMB.Text = 0
            txtSMB.Text = 0
            txtTMB.Text = 0
            txt4MB.Text = 0
            txtMat.Text = MT(7)
            txtMat2.Text = 0
            TotalAmount()
        End If
        If PlanNo = 815 Then
            txtFMB.Text = 0
            txtSMB.Text = 0
            txtTMB.Text = 0
            txt4MB.Text = 0
            txtMat.Text = MT(7)
            ' Plan 815 shows its first sum-assured part a second time in txtMat2, which
            ' TotalAmount adds on top of MT(7).
            txtMat2.Text = FirstSumAssurd
            TotalAmount()
        End If
        ' Three payouts of 20% each; with 400000 as the first part, txtFMB, txtSMB and txtTMB each
        ' get 80000 and txt4MB stays 0.
        If PlanNo = 820 Then
            txtFMB.Text = FirstSumAssurd * 0.2
            txtSMB.Text = FirstSumAssurd * 0.2
            txtTMB.Text = FirstSumAssurd * 0.2
            txt4MB.Text = 0
            txtMat.Text = MT(7)
            txtMat2.Text = 0
            TotalAmount()

        End If
        ' Four payouts of 15% each; with 400000 as the first part, each of the four boxes gets
        ' 60000.
        If PlanNo = 821 Then
            txtFMB.Text = FirstSumAssurd * 0.15
            txtSMB.Text = FirstSumAssurd * 0.15
            txtTMB.Text = FirstSumAssurd * 0.15
            txt4MB.Text = FirstSumAssurd * 0.15
            txtMat.Text = MT(7)
            txtMat2.Text = 0
            TotalAmount()
        End If
    End Sub

    ''' <summary>
    ''' Turns each plan row of DVPlan into per-year ledger rows in DataGridView1 by calling the GSF_
    ''' routine matching its plan number. It reads the cells back by the column positions CalPremium
    ''' wrote, so CalPremium must have run first.
    ''' </summary>
    Private Sub SecoundRound()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        Dim Count As Integer = 0
        Dim Term As Integer
        Dim PPT As Integer
        Dim HBB As String
        Dim RBB As Double
        Dim SBB As String
        Dim Age As Integer
        Dim YPre As Double
        Dim FSA As Double
        Dim FRBB As Integer
        Dim TotalBonus As Integer
        Dim TotBon As Integer

        Dim SSS As String

        Dim AD As String
        Dim AY As Double
        Dim Paras As Double


        Dim PlanNo As Integer

        ' Visits every row but the last. With only CalPremium's rows in the grid, that leaves out
        ' the Total row, whose "Total" text could not be read into the Integer PlanNo.
        For i = 0 To DVPlan.Rows.Count - 2 Step 1
            PlanNo = DVPlan.Item(0, i).Value
            ' By CalPremium's layout, column 1 holds the age and column 2 the term. The variables
            ' Term and Age therefore carry those values, in that order, into the GSF_ calls.
            Term = DVPlan.Item(1, i).Value
            Age = DVPlan.Item(2, i).Value
            PPT = DVPlan.Item(3, i).Value
            SBB = DVPlan.Item(4, i).Value
            FRBB = DVPlan.Item(5, i).Value
            TotBon = DVPlan.Item(6, i).Value
            FSA = DVPlan.Item(7, i).Value
            YPre = DVPlan.Item(8, i).Value
            ' The tax choice text (0, 10.3, 20.6 or 30.9) is converted implicitly to a Double for
            ' the ledger routines.
            Paras = ComboTRH.Text
            AY = DVPlan.Item(12, i).Value
            HBB = DVPlan.Item(11, i).Value
            AD = DVPlan.Item(25, i).Value
            Dim DR As Integer = DVPlan.Item(7, i).Value
            SSS = DVPlan.Item(26, i).Value
            Dim withDAB As String = "Yes"
            ' Column 8 holds DAB(5) on a base-plan row and 0 on the 822 row, so plan 822 always
            ' gets withDAB "NO".
            If YPre = 0 Then
                withDAB = "NO"
            End If
            Dim DABB As String = "NO"

            Dim MODE As String = "Yearly"

            ' Base plans are passed as plan number plus 100, matching CalPremium's pricing codes,
            ' while 822 is passed unchanged. Rows with any other plan number add nothing.
            If PlanNo = 814 Then
                GSF_ENDOW814(PlanNo + 100, Term, Age, PPT, SBB, FRBB, TotBon, FSA, YPre, withDAB, Paras, AY, DABB, HBB, "NO", "NO", DataGridView1)
            ElseIf PlanNo = 815 Then
                GSF_ENDOW815(PlanNo + 100, Term, Age, PPT, SBB, FRBB, TotBon, FSA, YPre, withDAB, Paras, AY, DABB, HBB, "NO", "NO", DataGridView1)
            ElseIf PlanNo = 820 Then
                GSF_MB820(PlanNo + 100, Term, Age, PPT, SBB, FRBB, TotBon, FSA, YPre, withDAB, Paras, AY, DABB, HBB, DataGridView1)
            ElseIf PlanNo = 821 Then
                GSF_MB821(PlanNo + 100, Term, Age, PPT, SBB, FRBB, TotBon, FSA, YPre, withDAB, Paras, AY, DABB, HBB, DataGridView1)
            ElseIf PlanNo = 822 Then
                GSF_ENDOW822(PlanNo, Term, Age, PPT, SBB, FRBB, TotBon, FSA, YPre, withDAB, Paras, AY, DABB, HBB, DataGridView1)
            End If
        Next

    End Sub


    ''' <summary>
    ''' Collapses DataGridView1 into one DataGridView2 row per column-1 value between the lowest and
    ''' highest values found. It sums columns 2–9 of every matching DataGridView1 row and derives
    ''' column 10. It then appends a Total row, so SecoundRound must fill DataGridView1 first.
    ''' </summary>
    Private Sub ThirdRound()

        Dim CLedgerYear As String = DOC.Text
        Dim StayColumn As Integer
        Dim StatY As Double
        Dim EndY As Double

        ' Starting StatY at 100 and EndY at 0 lets the scan below find the smallest and largest
        ' column-1 values; 100 acts as the upper bound for the minimum.
        StatY = 100
        EndY = 0
        StayColumn = 0
        For Each Row As DataGridViewRow In DataGridView1.Rows
            If (Row.Cells(1).Value > EndY) Then
                EndY = Row.Cells(1).Value
            End If
            If (Row.Cells(1).Value < StatY) Then
                StatY = Row.Cells(1).Value
            End If
        Next

        Dim CRN As Integer = 0
        Dim PLY As Integer
        Dim Year As Integer
        Dim tmpAge As Integer = 0
        Dim tmpLedgrYear As Integer = 0
        Dim PremiumTotal As Integer

        ' Column 0 takes the four characters from position 7 of DOC (the year part of dd/mm/yyyy)
        ' plus a running offset. If column 1 spans 30 to 45, sixteen rows are added with that year
        ' through the year plus 15.
        For i = StatY To EndY
            tmpLedgrYear = Val(Mid(CLedgerYear, 7, 4)) + StayColumn
            DataGridView2.Rows.Add(tmpLedgrYear, i, "", "", "", "", "", "", "", "", "")
            StayColumn = StayColumn + 1
        Next

        Dim PremiumAmount As Integer = 0
        Dim PremiumAmount2 As Integer = 0
        Dim PremiumAmount3 As Integer = 0
        Dim SurrenderAmount As Integer = 0
        Dim LoanAmount As Integer = 0
        Dim lastYearSurrender As Integer = 0
        Dim LastSurrenderInput As Integer = 0
        Dim PremiumTotickDataGrid As Integer = 0
        Dim LastCalPoint As Integer = 0
        Dim SurrenderBouns As Integer


        ' For each output row, every DataGridView1 row with the same column-1 value is added in.
        ' Val turns the initial "" cells into 0, so the first match simply copies its values.
        For j = 0 To DataGridView2.Rows.Count - 1 Step 1
            For i = 0 To DataGridView1.Rows.Count - 1 Step 1
                If DataGridView2.Item(1, j).Value = DataGridView1.Item(1, i).Value Then
                    DataGridView2.Item(2, j).Value = Val(DataGridView2.Item(2, j).Value) + Val(DataGridView1.Item(2, i).Value)
                    DataGridView2.Item(3, j).Value = Val(DataGridView2.Item(3, j).Value) + Val(DataGridView1.Item(3, i).Value)
                    DataGridView2.Item(4, j).Value = Val(DataGridView2.Item(4, j).Value) + Val(DataGridView1.Item(4, i).Value)
                    DataGridView2.Item(5, j).Value = Val(DataGridView2.Item(5, j).Value) + Val(DataGridView1.Item(5, i).Value)
                    DataGridView2.Item(6, j).Value = Val(DataGridView2.Item(6, j).Value) + Val(DataGridView1.Item(6, i).Value)
                    DataGridView2.Item(7, j).Value = Val(DataGridView2.Item(7, j).Value) + Val(DataGridView1.Item(7, i).Value)
                    DataGridView2.Item(8, j).Value = Val(DataGridView2.Item(8, j).Value) + Val(DataGridView1.Item(8, i).Value)
                    DataGridView2.Item(9, j).Value = Val(DataGridView2.Item(9, j).Value) + Val(DataGridView1.Item(9, i).Value)
                    ' Column 10 is reset to 0 on any match and only filled by the totals pass
                    ' below.
                    DataGridView2.Item(10, j).Value = 0
                End If
            Next
        Next


        Dim RcCount As Integer = 0

        ' Sums columns 4, 5, 6 and 9 over all year rows for the Total row.
        For j = 0 To DataGridView2.Rows.Count - 1 Step 1
            PremiumAmount2 = PremiumAmount2 + DataGridView2.Item(4, j).Value
            PremiumAmount3 = PremiumAmount3 + DataGridView2.Item(5, j).Value
            PremiumAmount = PremiumAmount + DataGridView2.Item(6, j).Value
            PremiumTotickDataGrid = PremiumTotickDataGrid + DataGridView2.Item(9, j).Value

            ' Column 10 is column 9 minus column 6 when that is not negative, e.g. 50000 and 42000
            ' give 8000; a negative difference leaves the 0 set during the merge.
            LastCalPoint = Val(DataGridView2.Item(9, j).Value) - Val(DataGridView2.Item(6, j).Value)
            If LastCalPoint >= 0 Then
                DataGridView2.Item(10, j).Value = LastCalPoint
                RcCount = RcCount + DataGridView2.Item(10, j).Value
            End If

        Next
        PLY = 0

        ' The Total row carries sums only in columns 4, 5, 6, 9 and 10; the other columns stay
        ' blank.
        DataGridView2.Rows.Add("Total", "", "", "", PremiumAmount2, PremiumAmount3, PremiumAmount, "", "", PremiumTotickDataGrid, RcCount)

    End Sub

    ''' <summary>
    ''' Fills the tax-rate choices and the title list, defaulting to "0" and "Mr.". The empty title
    ''' entry lets the name print without a title.
    ''' </summary>
    Private Sub HigherRiskCover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "0"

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

    End Sub

    ''' <summary>
    ''' Lists totals from 700000 to 4600000 in steps of 100000, the same 40 values the split handler
    ''' knows. After Items.Clear the selected index is -1, so setting it to 0 raises
    ''' SelectedIndexChanged. Each call therefore resets the choice to 700000 and reruns the split
    ''' and CalPremium.
    ''' </summary>
    Private Sub AddSA()
        txtHrSA.Items.Clear()
        txtHrSA.Items.Add("700000")
        txtHrSA.Items.Add("800000")
        txtHrSA.Items.Add("900000")
        txtHrSA.Items.Add("1000000")
        txtHrSA.Items.Add("1100000")
        txtHrSA.Items.Add("1200000")
        txtHrSA.Items.Add("1300000")
        txtHrSA.Items.Add("1400000")
        txtHrSA.Items.Add("1500000")
        txtHrSA.Items.Add("1600000")
        txtHrSA.Items.Add("1700000")
        txtHrSA.Items.Add("1800000")
        txtHrSA.Items.Add("1900000")
        txtHrSA.Items.Add("2000000")
        txtHrSA.Items.Add("2100000")
        txtHrSA.Items.Add("2200000")
        txtHrSA.Items.Add("2300000")
        txtHrSA.Items.Add("2400000")
        txtHrSA.Items.Add("2500000")
        txtHrSA.Items.Add("2600000")
        txtHrSA.Items.Add("2700000")
        txtHrSA.Items.Add("2800000")
        txtHrSA.Items.Add("2900000")
        txtHrSA.Items.Add("3000000")
        txtHrSA.Items.Add("3100000")
        txtHrSA.Items.Add("3200000")
        txtHrSA.Items.Add("3300000")
        txtHrSA.Items.Add("3400000")
        txtHrSA.Items.Add("3500000")
        txtHrSA.Items.Add("3600000")
        txtHrSA.Items.Add("3700000")
        txtHrSA.Items.Add("3800000")
        txtHrSA.Items.Add("3900000")
        txtHrSA.Items.Add("4000000")
        txtHrSA.Items.Add("4100000")
        txtHrSA.Items.Add("4200000")
        txtHrSA.Items.Add("4300000")
        txtHrSA.Items.Add("4400000")
        txtHrSA.Items.Add("4500000")
        txtHrSA.Items.Add("4600000")

        txtHrSA.SelectedIndex = 0
    End Sub

    Dim dobLength As Integer

    ''' <summary>
    ''' Recomputes the age whenever the birth-date text changes, unless the text equals today's date
    ''' as built below.
    ''' </summary>
    Private Sub txtDOB_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDOB.TextChanged
        Dim dtbrth As String = txtDOB.Text
        Dim dobDate1 As String()
        ReDim dobDate1(5)
        ' Day and month are concatenated as plain integers, so single-digit values are not
        ' zero-padded. A padded dd/mm/yyyy entry of today's date then does not match.
        dobDate1(0) = Now.Day
        dobDate1(1) = "/"
        dobDate1(2) = Now.Month
        dobDate1(3) = "/"
        dobDate1(4) = Now.Year
        Dim nowDate As String = String.Concat(dobDate1)
        Dim mm, dd, yyyy As Integer
        If Not dtbrth = nowDate Then
            ' Clearing q.ageEnteredBit before calling CalAge makes CalAge take its age-from-date
            ' branch. The date parts are read from fixed positions 1–2, 4–5 and 7–10.
            q.ageEnteredBit = False
            dobLength = 0
            dd = Math.Round(Val(Mid(txtDOB.Text, 1, 2)))
            mm = Math.Round(Val(Mid(txtDOB.Text, 4, 2)))
            yyyy = Math.Round(Val(Mid(txtDOB.Text, 7, 4)))
            CalAge(dd, mm, yyyy)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the TextChanged logic when the field loses focus, so the age is recomputed on
    ''' leaving even if the text did not change.
    ''' </summary>
    Private Sub txtDOB_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtDOB.Leave
        Dim dtbrth As String = txtDOB.Text
        Dim dobDate1 As String()
        ReDim dobDate1(5)
        dobDate1(0) = Now.Day
        dobDate1(1) = "/"
        dobDate1(2) = Now.Month
        dobDate1(3) = "/"
        dobDate1(4) = Now.Year
        Dim nowDate As String = String.Concat(dobDate1)
        Dim mm, dd, yyyy As Integer
        If Not dtbrth = nowDate Then
            q.ageEnteredBit = False
            dobLength = 0
            dd = Math.Round(Val(Mid(txtDOB.Text, 1, 2)))
            mm = Math.Round(Val(Mid(txtDOB.Text, 4, 2)))
            yyyy = Math.Round(Val(Mid(txtDOB.Text, 7, 4)))
            CalAge(dd, mm, yyyy)
        End If
    End Sub
    Dim ageBoolewn As Boolean

    ''' <summary>
    ''' Computes the age at the DOC date from the given birth day, month and year and writes it to
    ''' txtAge. ddyy becomes True only when q.ageEnteredBit is set, txtAge holds a number and txtDOB
    ''' differs from today's date string. In that case the age calculation is skipped. Both DOB
    ''' handlers clear the flag first, so from them the age is always computed.
    ''' </summary>
    Public Sub CalAge(ByVal DD As Object, ByVal MM As Object, ByVal YYYY As Object)
        Dim ddyy As Boolean = False
        If q.ageEnteredBit Then
            If Not txtAge.Text = "" Then
                If IsNumeric(txtAge.Text) Then
                    Dim dtbrth As String = txtDOB.Text
                    Dim dobDate1 As String()
                    ReDim dobDate1(5)
                    dobDate1(0) = Now.Day
                    dobDate1(1) = "/"
                    dobDate1(2) = Now.Month
                    dobDate1(3) = "/"
                    dobDate1(4) = Now.Year
                    Dim nowDate As String = String.Concat(dobDate1)
                    If dtbrth = nowDate Then
                        ddyy = False
                    Else
                        ddyy = True
                    End If

                End If

            End If

        End If
        If Not ddyy Then
            Dim birthDay As Integer = DD
            Dim birthMonth As Integer = MM
            Dim birthYear As Integer = YYYY
            Dim dayy As Integer = 0
            Dim moonth As Integer = 0
            Dim yearr As Integer = 0
            Dim dobday As Integer = 0
            Dim dobmonth As Integer = 0
            Dim dobyearr As Integer = 0
            ' DOC is read as dd/mm/yyyy from fixed positions; Val makes unreadable parts 0.
            dayy = Math.Round(Val(Mid(DOC.Text, 1, 2)))
            moonth = Math.Round(Val(Mid(DOC.Text, 4, 2)))
            yearr = Math.Round(Val(Mid(DOC.Text, 7, 4)))
            ' Days borrow 30 from the month and months borrow 12 from the year, a
            ' fixed-length-month approximation.
            If dayy < birthDay Then
                dayy = dayy + 30
                moonth = moonth - 1
            End If
            dobday = dayy - birthDay
            If moonth < birthMonth Then
                moonth = moonth + 12
                yearr = yearr - 1
            End If
            dobmonth = moonth - birthMonth
            dobyearr = yearr - birthYear
            ' More than five leftover months rounds the age up. For a DOC day 10, month 8 and
            ' birth day 20, month 1: day 10 borrows to 40, month 8 becomes 7, leaving 6 months, so
            ' 30 full years becomes 31.
            If dobmonth > 5 Then
                dobyearr = dobyearr + 1
            End If
            ' Writing txtAge raises txtAge_TextChanged, which rebuilds the plan list for the new
            ' age.
            txtAge.Text = dobyearr.ToString
        End If
        ' The loop body clears ddyy at its start, so it runs at most once; it also clears
        ' q.ageEnteredBit.
        While ddyy
            ddyy = False
            Dim strArray() As String = {Mid(txtDOB.Text, 1, 2), "/", Mid(txtDOB.Text, 4, 2), "/", Nothing}
            Dim CAgYr As Double = Val(Mid(txtDOB.Text, 7, 4)) - Val(txtAge.Text)

            strArray(4) = CAgYr.ToString
            q.ageEnteredBit = False
        End While

    End Sub

    ''' <summary>
    ''' Ages 18–53 rebuild the plan list. Any other value empties the plan, term and sum-assured
    ''' lists, DVPlan and the benefit boxes, which stops further recalculation until a valid age is
    ''' entered.
    ''' </summary>
    Private Sub txtAge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAge.TextChanged
        If Val(txtAge.Text) >= 18 And Val(txtAge.Text) <= 53 Then
            addPlan()
        Else
            CbPlan.Items.Clear()
            cbTerm.Items.Clear()
            txtHrSA.Items.Clear()
            DVPlan.Rows.Clear()
            ClearDATA()
            CbPlan.Text = ""
            txtPPT.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Offers each plan only within its age band: 814 for 18–53, 815 for 18–50, 820 for 18–45 and
    ''' 821 for 18–40. At any age in range 814 is listed first and becomes the default.
    ''' </summary>
    Private Sub addPlan()
        CbPlan.Items.Clear()
        cbTerm.Items.Clear()
        DVPlan.Rows.Clear()
        ClearDATA()
        txtPPT.Text = ""
        Dim CalAge As Integer = Val(txtAge.Text)
        If Val(txtAge.Text) >= 18 And Val(txtAge.Text) <= 53 Then
            CbPlan.Items.Add("814 New Endowment")
        End If
        If Val(txtAge.Text) >= 18 And Val(txtAge.Text) <= 50 Then
            CbPlan.Items.Add("815 New Jeevan Anand")
        End If
        If Val(txtAge.Text) >= 18 And Val(txtAge.Text) <= 45 Then
            CbPlan.Items.Add("820 New Money Back Plan-20")
        End If
        If Val(txtAge.Text) >= 18 And Val(txtAge.Text) <= 40 Then
            CbPlan.Items.Add("821 New Money Back Plan-25")
        End If
        ' After Items.Clear this raises SelectedIndexChanged, which already runs addTerm; the
        ' explicit call below runs it again for the same plan.
        CbPlan.SelectedIndex = 0

        Call addTerm()
    End Sub

    ''' <summary>
    ''' Fills the term list and premium-paying term for the selected plan. Setting txtPPT to a
    ''' non-empty value triggers AddSA, which restarts the sum-assured choice and the premium
    ''' calculation.
    ''' </summary>
    Private Sub addTerm()
        cbTerm.Items.Clear()
        DVPlan.Rows.Clear()
        txtPPT.Text = ""
        Dim Term As Integer
        Dim PlanNo As Integer = Val(Mid(CbPlan.Text, 1, 3))
        ' Term holds the age here, not a policy term, and decides the longest term offered.
        Term = Val(txtAge.Text)
        If PlanNo = 820 Then
            cbTerm.Items.Add("20")
            txtPPT.Text = "15"
            cbTerm.SelectedIndex = 0
        ElseIf PlanNo = 821 Then
            cbTerm.Items.Add("25")
            txtPPT.Text = "20"
            cbTerm.SelectedIndex = 0
        ElseIf PlanNo = 814 Then
            ' For plan 814 the longest term is 25 up to age 40 and one less for each year after,
            ' reaching 12 at 53. At age 45 the list runs 12 to 20.
            Dim hiTermPer As Integer = 0
            If Term <= 40 Then
                hiTermPer = 25
            End If
            If Term = 41 Then
                hiTermPer = 24
            End If
            If Term = 42 Then
                hiTermPer = 23
            End If
            If Term = 43 Then
                hiTermPer = 22
            End If
            If Term = 44 Then
                hiTermPer = 21
            End If
            If Term = 45 Then
                hiTermPer = 20
            End If
            If Term = 46 Then
                hiTermPer = 19
            End If
            If Term = 47 Then
                hiTermPer = 18
            End If
            If Term = 48 Then
                hiTermPer = 17
            End If
            If Term = 49 Then
                hiTermPer = 16
            End If
            If Term = 50 Then
                hiTermPer = 15
            End If
            If Term = 51 Then
                hiTermPer = 14
            End If
            If Term = 52 Then
                hiTermPer = 13
            End If
            If Term = 53 Then
                hiTermPer = 12
            End If
            For i = 12 To hiTermPer Step 1
                cbTerm.Items.Add(i)
            Next
            cbTerm.SelectedIndex = 0
            ' For 814 and 815 the premium-paying term equals the selected term.
            txtPPT.Text = cbTerm.Text
        ElseIf PlanNo = 815 Then
            ' Plan 815 uses the same longest-term rule but starts the list at 15, so at age 50
            ' only 15 is offered.
            Dim hiTermPer As Integer = 0
            If Term <= 40 Then
                hiTermPer = 25
            End If
            If Term = 41 Then
                hiTermPer = 24
            End If
            If Term = 42 Then
                hiTermPer = 23
            End If
            If Term = 43 Then
                hiTermPer = 22
            End If
            If Term = 44 Then
                hiTermPer = 21
            End If
            If Term = 45 Then
                hiTermPer = 20
            End If
            If Term = 46 Then
                hiTermPer = 19
            End If
            If Term = 47 Then
                hiTermPer = 18
            End If
            If Term = 48 Then
                hiTermPer = 17
            End If
            If Term = 49 Then
                hiTermPer = 16
            End If
            If Term = 50 Then
                hiTermPer = 15
            End If
            For i = 15 To hiTermPer Step 1
                cbTerm.Items.Add(i)
            Next
            cbTerm.SelectedIndex = 0
            txtPPT.Text = cbTerm.Text
        End If
    End Sub

    Private Sub CbPlan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbPlan.SelectedIndexChanged
        Call addTerm()
    End Sub

    ''' <summary>
    ''' For 814 and 815 a new term is copied into txtPPT. When that changes the text, it reruns
    ''' AddSA, resetting the sum assured to 700000 and recalculating.
    ''' </summary>
    Private Sub cbTerm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTerm.SelectedIndexChanged
        Dim PlanNO As Integer = Val(Mid(CbPlan.Text, 1, 3))
        If (PlanNO = 814) Or (PlanNO = 815) Then
            txtPPT.Text = cbTerm.Text
        End If
    End Sub

    ''' <summary>
    ''' Clearing txtPPT, as addPlan and addTerm do first, does not rebuild the sum-assured list;
    ''' only a non-empty value does.
    ''' </summary>
    Private Sub txtPPT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPPT.TextChanged
        If txtPPT.Text = "" Then
        Else
            AddSA()
        End If
    End Sub

    ''' <summary>
    ''' txtTotal is the plain sum of the six benefit boxes, with Val treating any non-numeric box as
    ''' 0.
    ''' </summary>
    Private Sub TotalAmount()
        txtTotal.Text = Val(txtFMB.Text) + Val(txtSMB.Text) + Val(txtTMB.Text) + Val(txt4MB.Text) + Val(txtMat.Text) + Val(txtMat2.Text)
    End Sub

    Private Sub ClearDATA()
        txtTotal.Text = "0"
        txtFMB.Text = "0"
        txtSMB.Text = "0"
        txtTMB.Text = "0"
        txt4MB.Text = "0"
        txtMat.Text = "0"
        txtMat2.Text = "0"
    End Sub

    ''' <summary>
    ''' Rows 0 and 1 must exist, so CalPremium must have filled DVPlan; otherwise the indexer fails.
    ''' Title and name are copied again in case they were edited after the last recalculation.
    ''' SecoundRound must run before ThirdRound, which reads DataGridView1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If txtName.Text = "" Then
            MsgBox("Name text blank.", MsgBoxStyle.Critical, strCompany)
        ElseIf CbPlan.Text = "" Then
            MsgBox("Plan text blank.", MsgBoxStyle.Critical, strCompany)
        Else

            DVPlan.Item(22, 0).Value = txttitle.Text
            DVPlan.Item(22, 1).Value = txttitle.Text
            DVPlan.Item(23, 0).Value = txtName.Text
            DVPlan.Item(23, 1).Value = txtName.Text
            SecoundRound()
            ThirdRound()
            GeneratePresentationHRC.Show()
        End If
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub
End Class
