' Computes an internal rate of return for two single-plan layouts by compounding a yearly
' cash-flow array at trial rates. It also drives a ready-reckoner grid that lists premiums across
' terms and sum-assured steps. The two CalIRR routines fill the form-level array vals, snapshot it
' with DoSave, and restore it with BringFromHeaven after each rejected guess, so these three share
' vals and safeHeaven, and DoSave must run before the search starts. Button10_Click fills the step
' combo and then calls SAREADY, which reads that combo's text and uses cSA and aPPT for each row.
' The result of each IRR search is left in the form-level IRR string.
Imports Perfect_Agent_Plus.X
Imports System.Math
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Premiums go in as positive entries for years 0 to polterm-1, the maturity amount as a
    ''' negative entry at year polterm, and the sum assured as a negative entry fixed at year 99.
    ''' The parameters are untyped, so arithmetic on them is late-bound. For AP = 1000 the year-0
    ''' premium is Math.Round(1036.25) = 1036, and each later year's premium is Math.Round(1018.125)
    ''' = 1018.
    ''' </summary>
    Private Sub CalIRR_915(ByVal polterm, ByVal AP, ByVal MatAmt, ByVal SA, ByVal EntryAge)

        ' ReDim without Preserve zeroes both arrays, so empty years hold 0 and only the entries
        ' set below count as flows.
        ReDim safeHeaven(102)
        ReDim vals(102)

        Dim spc As Integer
        Dim ret, x As Short
        Dim lastYear As Integer
        Dim i As Integer
        Dim ros, noi As Short
        Dim net2 As Double
        Dim disc As Double
        Dim net3 As Double
        Dim df As Short

        ros = 0
        noi = 0
        net2 = 0
        disc = 0
        net3 = 0

        df = 0

        spc = 0

        lastYear = polterm - 1

        i = 0
        ' Do...Loop While runs the body at least once, so year 0 gets a premium even when polterm
        ' is 1 or less.
        Do
            If i > 0 Then
                spc = Math.Round(AP * 1.018125)
            Else
                spc = Math.Round(AP * 1.03625)
            End If
            vals(i) = spc
            i = i + 1
        Loop While i <= lastYear
        vals(polterm) = 0 - MatAmt
        vals(99) = 0 - SA
        ' Scans indices 1 to 100 and keeps the last non-zero one in x. With vals(99) set this is
        ' normally 99 unless SA is 0, so the balance is rolled forward to that year.
        ret = 0
        Do While ret < 100
            ret += 1
            If vals(ret) <> 0 Then x = ret
        Loop
        noi = 1

        net2 = 0
        disc = 1

        ' Snapshot of the untouched flows; each trial rate changes vals in place, so every retry
        ' must start from this copy.
        DoSave()

        Dim NO_Of_Vals As String = ""

        ' Step search: raise the rate net2 by disc and roll the balance forward. On a non-negative
        ' final balance, step back and shrink disc tenfold; on a negative balance, keep the same
        ' step. Trace with flows [1000, -1100]: at 1% year 1 holds -1100 + 1010 = -90, so the
        ' search goes on. At 11% it holds +10, so net2 returns to 10, disc becomes 0.1 and df
        ' becomes 1.
        While noi = 1
            net2 = net2 + disc
            net3 = 0
            ros = -1
            ' Each pass adds the compounded value of year ros into year ros+1, so vals(x) ends as
            ' the future value of all flows at the trial rate; the last pass also writes
            ' vals(x+1).
            Do While ros < (x - 0)
                ros = ros + 1
                net3 = vals(ros) * (1 + net2 / 100)
                vals(ros + 1) = vals(ros + 1) + net3     'bring to the next year
            Loop
            If vals(x) <> 0 Then
                If vals(x) >= 0 Then
                    net2 = net2 - disc
                    disc = disc / 10
                    df = df + 1
                End If
                ' Up to five refinements restore the snapshot and retry. The sixth overshoot ends
                ' the search, with net2 being the last rate that left a negative balance.
                If df <= 5 Then           'No. Of levels
                    BringFromHeaven()
                Else
                    ' Str puts a leading space before a non-negative number, so the six characters
                    ' kept are that space plus five characters of the rate, e.g. " 10.12".
                    NO_Of_Vals = Str(net2)
                    IRR = Mid(NO_Of_Vals, 1, 6) + " %"
                    Exit While
                End If
            Else
                ' An exact zero balance means the trial rate matched exactly; this branch stores
                ' it with no space before the percent sign.
                NO_Of_Vals = Str(net2)
                IRR = Mid(NO_Of_Vals, 1, 6) + "%"
                Exit While
            End If
        End While

    End Sub

    ''' <summary>
    ''' Single-premium layout: the premium is the only positive flow, at year 0, and the maturity
    ''' value is negative at PolicyTerm. For terms 9, 12 and 15, a payout of 15% of SA is placed
    ''' every third year before maturity; with SA = 100000 and term 12, years 3, 6 and 9 each hold
    ''' -15000. When MatVal is empty nothing is computed and IRR is left unchanged.
    ''' </summary>
    Private Sub CalIRR_916(ByVal premim As String, ByVal PolTerm As String, ByVal MatVal As String, ByVal SA As String)

        ReDim safeHeaven(101)
        ReDim vals(101)

        Dim PremiumAmount As Double
        Dim PolicyTerm As Integer
        Dim MaturityValue As Double
        Dim ret, x As Short
        Dim net2 As Double
        Dim ros, noi As Short
        Dim net3 As Double
        Dim disc As Double
        Dim df As Short

        ros = 0
        noi = 0
        net2 = 0
        disc = 0
        net3 = 0
        df = 0

        PremiumAmount = Val(premim)
        ' Val then Math.Round, so a term text of "12.6" gives 13.
        PolicyTerm = Math.Round(Val(PolTerm))
        MaturityValue = Val(MatVal)

        If MatVal <> "" Then

            vals(0) = PremiumAmount
            vals(PolicyTerm) = 0 - MaturityValue
            If PolicyTerm = 9 Then
                vals(3) = -(0.15 * Val(SA))
                vals(6) = -(0.15 * Val(SA))

            End If

            If PolicyTerm = 12 Then
                vals(3) = -(0.15 * Val(SA))
                vals(6) = -(0.15 * Val(SA))
                vals(9) = -(0.15 * Val(SA))
            End If
            If PolicyTerm = 15 Then
                vals(3) = -(0.15 * Val(SA))
                vals(6) = -(0.15 * Val(SA))
                vals(9) = -(0.15 * Val(SA))
                vals(12) = -(0.15 * Val(SA))

            End If
            ' x becomes the last non-zero year, normally PolicyTerm; the search below matches the
            ' one in CalIRR_915.
            ret = 0
            Do While ret < 100
                ret += 1
                If vals(ret) <> 0 Then
                    x = ret
                End If
            Loop
            noi = 1
            net2 = 0
            disc = 1
            DoSave()
            Dim NO_Of_Vals As String = ""
            Do While noi = 1
                net2 = net2 + disc
                net3 = 0
                ros = -1
                Do While ros < (x - 0)
                    ros = ros + 1
                    net3 = vals(ros) * (1 + net2 / 100)
                    vals(ros + 1) = vals(ros + 1) + net3
                Loop
                If vals(x) <> 0 Then
                    If vals(x) >= 0 Then
                        net2 = net2 - disc
                        disc = disc / 10
                        df = df + 1
                    End If
                    If df <= 5 Then
                        BringFromHeaven()
                    Else
                        NO_Of_Vals = Str(net2)
                        IRR = Mid(NO_Of_Vals, 1, 6) + " %"

                        Exit Do
                    End If

                Else
                    NO_Of_Vals = Str(net2)
                    IRR = Mid(NO_Of_Vals, 1, 6) + "%"
                    Exit Do
                End If


            Loop

        End If


    End Sub

    ''' <summary>
    ''' Copies indices 0 to 99 only; entries at 100 and above are neither saved here nor restored by
    ''' BringFromHeaven.
    ''' </summary>
    Private Sub DoSave()
        Dim cnt As Int16 = 0
        Do
            If cnt >= 100 Then
                Exit Do
            Else
                safeHeaven(cnt) = vals(cnt)
                cnt = cnt + 1
            End If

        Loop
    End Sub

    ''' <summary>
    ''' Reverses DoSave, resetting vals to the flows as they were before the current trial rate.
    ''' </summary>
    Private Sub BringFromHeaven()
        Dim cnt As Int16 = 0
        Do
            If cnt >= 100 Then
                Exit Do
            Else
                vals(cnt) = safeHeaven(cnt)
                cnt = cnt + 1
            End If

        Loop
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The panel is shown by moving it on screen; btnClose hides it again by moving it to x =
        ' -1000.
        Panel2.Location = New Point(319, 198)
    End Sub

    ''' <summary>
    ''' Leaves the maturity box as it was when the amount is empty. Otherwise it passes the amount
    ''' and the SO2 value, truncated by Int, to AllCal.SOcalMat and shows the result via Str.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If txtProAmount.Text = "" Then

        Else
            txtMat2.Text = Str(AllCal.SOcalMat(Int(txtProAmount.Text), Int(SO2.Text)))

        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Panel2.Location = New Point(-1000, 198)
    End Sub

    ''' <summary>
    ''' Lets backspace (code 8) and digits 0 to 9 (codes 48 to 57) through; any other key is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub txtProAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProAmount.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-only filter as txtProAmount.
    ''' </summary>
    Private Sub txtMat2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMat2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the tabular rate for the current plan, term, premium-paying term and age and shows
    ''' it in txtTP. Plan 189 always shows "N/A", though the lookup still runs.
    ''' </summary>
    Private Sub TPRate()

        Dim PlanCodeF As Integer = Val(txtPlan.Text)
        Dim EntyAge As Integer = Val(txtAge.Text)
        Dim TermF As Integer = Val(CbTerm.Text)
        Dim PPTF As Integer = Val(CbPPT.Text)
        Dim TPRtes As Double = 0.0

        ' For plan 934 the survival-benefit option shifts the age passed to the lookup, so age 30
        ' with "10% SA Every 5 Year" is looked up as 90. Any other text leaves the age unchanged.
        If txtPlan.Text = "934" Then
            If ComboFor834.Text = "No Survival Benefit" Then
                EntyAge = EntyAge + 20
            End If
            If ComboFor834.Text = "5% SA Every 5 Year" Then
                EntyAge = EntyAge + 40
            End If
            If ComboFor834.Text = "10% SA Every 5 Year" Then
                EntyAge = EntyAge + 60
            End If
            If ComboFor834.Text = "15% SA Every 5 Year" Then
                EntyAge = EntyAge + 80
            End If
        End If

        ' TP_Option is a form-level value. For plan 905, sex index 0 or 1 combined with option
        ' index 0 or 1 maps to 1 to 4, and any other selection keeps the default 1.
        If PlanCodeF = 905 Then
            TP_Option = 1
            If ComboSex.SelectedIndex = 0 And ComboFor905.SelectedIndex = 0 Then
                TP_Option = 1

            End If
            If ComboSex.SelectedIndex = 1 And ComboFor905.SelectedIndex = 0 Then
                TP_Option = 2

            End If
            If ComboSex.SelectedIndex = 0 And ComboFor905.SelectedIndex = 1 Then
                TP_Option = 3

            End If
            If ComboSex.SelectedIndex = 1 And ComboFor905.SelectedIndex = 1 Then
                TP_Option = 4

            End If
        End If


        ' For 953 the text picks option 1 or 2, with a default of 0, and a premium-paying term of
        ' 1 forces 0 whatever the text says.
        If PlanCodeF = 953 Then
            TP_Option = 0
            If ComboFor905.Text = "Limited Premium(Opt.:1)" Then
                TP_Option = 1
            End If
            If ComboFor905.Text = "Limited Premium(Opt.:2)" Then
                TP_Option = 2
            End If
            If PPTF = 1 Then
                TP_Option = 0
            End If
        End If

        'Option A (Single Premium),Option B (Single Premium),Option 1 (Limited Premium),Option 2 (Limited Premium)

        If PlanCodeF = 861 Then
            TP_Option = 1
            If ComboFor905.Text = "Option A (Single Premium)" Then
                TP_Option = 1
            End If
            If ComboFor905.Text = "Option B (Single Premium)" Then
                TP_Option = 2
            End If
            If ComboFor905.Text = "Option 1 (Limited Premium)" Then
                TP_Option = 3
            End If
            If ComboFor905.Text = "Option 2 (Limited Premium)" Then
                TP_Option = 4
            End If
        End If

        ' The lookup receives every key as a string; TP_Option is not among its arguments here.
        TPRtes = CTPrate.CTPRateTables.TPratesNew(Convert.ToString(PlanCodeF), Convert.ToString(TermF), Convert.ToString(PPTF), Convert.ToString(EntyAge))

        If PlanCodeF = 189 Then
            txtTP.Text = "N/A"
        Else
            txtTP.Text = TPRtes
        End If


    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' The panel is shown before the input checks. With no term or sum assured it appears with
        ' the step list cleared and the grid left as it was.
        pnlReadyReck.Location = New Point(3, 218)

        cmbSADIFF.Items.Clear()

        If CbTerm.Text = "" Then
            Exit Sub
        End If

        If txtSA.Text = "" Then
            Exit Sub
        End If

        ' Plans 822 and 823 get only the three large steps; all other plans get ten. SelectedIndex
        ' 0 is required because SAREADY reads the step from cmbSADIFF.Text.
        Dim pncId As Integer = Val(txtPlan.Text)
        If pncId = 822 Or pncId = 823 Then
            cmbSADIFF.Items.Add("100000")
            cmbSADIFF.Items.Add("200000")
            cmbSADIFF.Items.Add("500000")
            cmbSADIFF.SelectedIndex = 0
        Else
            cmbSADIFF.Items.Add("5000")
            cmbSADIFF.Items.Add("10000")
            cmbSADIFF.Items.Add("20000")
            cmbSADIFF.Items.Add("25000")
            cmbSADIFF.Items.Add("30000")
            cmbSADIFF.Items.Add("50000")
            cmbSADIFF.Items.Add("75000")
            cmbSADIFF.Items.Add("100000")
            cmbSADIFF.Items.Add("200000")
            cmbSADIFF.Items.Add("500000")
            cmbSADIFF.SelectedIndex = 0
        End If

        SAREADY()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per term, from the first to the last item in CbTerm, taking
    ''' those items as ascending whole numbers. Each row holds the term, its premium-paying term
    ''' from aPPT, the tabular rate, and yearly premiums for seven sum-assured values SA + k × step,
    ''' for k = 1 to 7. With SA 100000 and step 5000 the columns run from 105000 to 135000.
    ''' </summary>
    Private Sub SAREADY()

        DGReck.Rows.Clear()

        Dim count As Integer = 0

        Dim SA As Integer = Val(txtSA.Text)
        Dim PlnCode As Integer = Val(txtPlan.Text)

        Dim PPT As Integer = 0
        Dim ETterm As Integer = 0
        Dim termsX As Integer
        Dim AnnTerm, minTerm As Integer
        Dim EnAge As Integer = Val(txtAge.Text)
        Dim TPRateF As Double = 0.0
        Dim ExtSA As Integer = Nothing

        Dim Y1val As Integer = 0
        Dim Y2val As Integer = 0
        Dim Y3val As Integer = 0
        Dim Y4val As Integer = 0
        Dim Y5val As Integer = 0
        Dim Y6val As Integer = 0
        Dim Y7val As Integer = 0


        ' Item text is converted to Integer implicitly.
        minTerm = CbTerm.Items(0).ToString
        AnnTerm = CbTerm.Items(CbTerm.Items.Count - 1).ToString

        count = 0
        For termsX = minTerm To AnnTerm

            ETterm = termsX
            PPT = aPPT(PlnCode, termsX)
            TPRateF = CTPrate.CTPRateTables.TPratesNew(Convert.ToString(PlnCode), Convert.ToString(ETterm), Convert.ToString(PPT), Convert.ToString(EnAge))

            ' The step is re-read from the combo for each column; Val returns 0 on empty text,
            ' which would make every column equal SA.
            ExtSA = SA + (Val(cmbSADIFF.Text) * 1)

            ' Headers of columns 3 to 9 are rewritten on every row, so they end up showing the
            ' result for the last term. A header can therefore read N/A while earlier rows hold
            ' premiums, since cSA depends on the term for plans 818 and 916.
            If cSA(PlnCode, ExtSA, ETterm) = True Then
                Y1val = aYearlyPre(PlnCode, ETterm, PPT, EnAge, ExtSA)
                DGReck.Columns(3).HeaderText = IC(Str(ExtSA))
            Else
                ' Nothing on an Integer is 0, so a disallowed sum assured reaches IC as 0.
                Y1val = Nothing
                DGReck.Columns(3).HeaderText = "N/A"
            End If

            ExtSA = SA + (Val(cmbSADIFF.Text) * 2)
            If cSA(PlnCode, ExtSA, ETterm) = True Then
                Y2val = aYearlyPre(PlnCode, ETterm, PPT, EnAge, ExtSA)
                DGReck.Columns(4).HeaderText = IC(Str(ExtSA))
            Else
                Y2val = Nothing
                DGReck.Columns(4).HeaderText = "N/A"
            End If

            ExtSA = SA + (Val(cmbSADIFF.Text) * 3)
            If cSA(PlnCode, ExtSA, ETterm) = True Then
                Y3val = aYearlyPre(PlnCode, ETterm, PPT, EnAge, ExtSA)
                DGReck.Columns(5).HeaderText = IC(Str(ExtSA))
            Else
                Y3val = Nothing
                DGReck.Columns(5).HeaderText = "N/A"
            End If

            ExtSA = SA + (Val(cmbSADIFF.Text) * 4)
            If cSA(PlnCode, ExtSA, ETterm) = True Then
                Y4val = aYearlyPre(PlnCode, ETterm, PPT, EnAge, ExtSA)
                DGReck.Columns(6).HeaderText = IC(Str(ExtSA))
            Else
                Y4val = Nothing
                DGReck.Columns(6).HeaderText = "N/A"
            End If

            ExtSA = SA + (Val(cmbSADIFF.Text) * 5)
            If cSA(PlnCode, ExtSA, ETterm) = True Then
                Y5val = aYearlyPre(PlnCode, ETterm, PPT, EnAge, ExtSA)
                DGReck.Columns(7).HeaderText = IC(Str(ExtSA))
            Else
                Y5val = Nothing
                DGReck.Columns(7).HeaderText = "N/A"
            End If

            ExtSA = SA + (Val(cmbSADIFF.Text) * 6)
            If cSA(PlnCode, ExtSA, ETterm) = True Then
                Y6val = aYearlyPre(PlnCode, ETterm, PPT, EnAge, ExtSA)
                DGReck.Columns(8).HeaderText = IC(Str(ExtSA))
            Else
                Y6val = Nothing
                DGReck.Columns(8).HeaderText = "N/A"
            End If

            ExtSA = SA + (Val(cmbSADIFF.Text) * 7)
            If cSA(PlnCode, ExtSA, ETterm) = True Then
                Y7val = aYearlyPre(PlnCode, ETterm, PPT, EnAge, ExtSA)
                DGReck.Columns(9).HeaderText = IC(Str(ExtSA))
            Else
                Y7val = Nothing
                DGReck.Columns(9).HeaderText = "N/A"
            End If

            DGReck.Rows.Add(termsX, PPT, TPRateF, IC(Y1val), IC(Y2val), IC(Y3val), IC(Y4val), IC(Y5val), IC(Y6val), IC(Y7val))
            ' count tracks the index of the row just added, which holds because the grid was
            ' cleared at the start; the rate cell is drawn white on black.
            DGReck.Rows(count).Cells(2).Style.BackColor = Color.Black
            DGReck.Rows(count).Cells(2).Style.ForeColor = Color.White

            count = count + 1

        Next


    End Sub


    ''' <summary>
    ''' Starts at True and every rule can only set False, so the rules are independent, their order
    ''' does not matter, and plans with no rule always pass. For example, plan 827 with 250000 fails
    ''' the 200000 maximum, and plan 818 needs 150000 at term 1 but 100000 at other terms.
    ''' </summary>
    Private Function cSA(ByVal PN As Integer, ByVal S As Integer, ByVal T As Integer) As Boolean

        cSA = True

        If (PN = 914 And S < 100000) Or (PN = 915 And S < 100000) Or (PN = 920 And S < 100000) Or (PN = 921 And S < 100000) Or (PN = 932 And S < 100000) Or (PN = 933 And S < 100000) Then
            cSA = False
        End If

        If (((PN = 917) And (S < 50000))) Then
            cSA = False
        End If

        If (((PN = 953) And (S < 100000))) Then
            cSA = False
        End If

        If (((PN = 826) And (S < 60000))) Then
            cSA = False
        End If

        If (((PN = 831) And (S < 75000))) Then
            cSA = False
        End If

        If (((PN = 827) And (S < 75000))) Then
            cSA = False
        End If

        If (((PN = 827) And (S > 200000))) Then
            cSA = False
        End If

        If (((PN = 822) And (S < 600000))) Then
            cSA = False
        End If

        If (((PN = 822) And (S > 2400000))) Then
            cSA = False
        End If

        If (((PN = 823) And (S < 2500000))) Then
            cSA = False
        End If

        If (((PN = 938) And (S < 150000))) Then
            cSA = False
        End If

        If PN = 818 Then
            If (((T = 1) And (S < 150000))) Then
                cSA = False
            End If
            If ((Not (T = 1)) And (S < 100000)) Then
                cSA = False
            End If
        End If

        ' For 916 the minimum depends on the term: 35000, 50000 and 70000 for terms 9, 12 and 15.
        ' Any other term has no minimum.
        If PN = 916 Then
            If (((T = 9) And (S < 35000))) Then
                cSA = False
            ElseIf (((T = 12) And (S < 50000))) Then
                cSA = False
            ElseIf (((T = 15) And (S < 70000))) Then
                cSA = False
            End If
        End If

        If (((PN = 943) And (S < 75000))) Then
            cSA = False
        End If

        If (((PN = 943) And (S > 300000))) Then
            cSA = False
        End If

        If (((PN = 944) And (S < 75000))) Then
            cSA = False
        End If

        If (((PN = 944) And (S > 300000))) Then
            cSA = False
        End If

    End Function

    ''' <summary>
    ''' Returns the premium-paying term for a plan and term: the full term, a fixed count, or for
    ''' 933 the term less three (term 15 gives 12). Plans not listed return 0, which SAREADY still
    ''' passes to the rate lookup.
    ''' </summary>
    Private Function aPPT(ByVal planCode As Integer, ByVal Term As Integer) As Integer

        Dim RT As Integer = 0
        Dim AE As Integer = Val(txtAge.Text)

        If planCode = 914 Then
            RT = Term
        End If

        If planCode = 915 Then
            RT = Term
        End If

        If planCode = 916 Then
            RT = 1
        End If

        If planCode = 917 Then
            RT = 1
        End If

        If planCode = 920 Then
            RT = 15
        End If

        If planCode = 921 Then
            RT = 20
        End If

        If planCode = 822 Then
            RT = Term
        End If
        If planCode = 823 Then
            RT = Term
        End If
        If planCode = 826 Then
            RT = 1
        End If
        If planCode = 827 Then
            RT = Term
        End If
        If planCode = 189 Then
            RT = 1
        End If

        If planCode = 931 Then
            RT = 1
        End If

        If planCode = 932 Then
            RT = Term
        End If

        If planCode = 933 Then
            RT = Term - 3
        End If

        If planCode = 918 Then
            RT = Term
        End If

        If planCode = 938 Then
            RT = Term
        End If

        If planCode = 943 Then
            RT = Term
        End If

        If planCode = 944 Then
            RT = Term
        End If

        Return RT
    End Function


End Class
