' Works out linked premium, sum assured and maturity figures for several plan codes on the Mainpr
' form. It reads its inputs from the form's text and combo boxes and writes the results back into
' them. The dispatch routines check which radio button is on to learn which figure the user typed.
' When that figure is a premium or maturity, they first derive a sum assured from it. Then they
' compute premium and maturity and fill a grid. The rate per 1000 of sum assured comes from
' TPrates.TPRateTables.TPratesNew, keyed by plan code, term, premium paying term and the rounded
' txtNBD value. Three of the reverse routines search upward in fixed steps of sum assured until
' the forward figure reaches the typed amount. These routines overwrite shared form state (TPrate,
' txtSA, txtPrm, txtMatAmt), so the order of calls within a dispatch routine matters.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Management
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Premium-to-sum-assured uses CalSaFromPREAllNewPlan here, not CalSaFromPre815. After a
    ''' reverse step, Calprm815 prices the found sum assured again. The grid is filled even when no
    ''' radio button is checked.
    ''' </summary>
    Private Sub CalAllValues815()
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        If RadioSA.Checked = True Then
            Calprm815()
            CalMaturityAmount()
        End If
        If RadioPrm.Checked = True Then
            CalSaFromPREAllNewPlan()
            Calprm815()
            CalMaturityAmount()
        End If
        If RadioMat.Checked = True Then
            CalSaFromMat815()
            Calprm815()
            CalMaturityAmount()

        End If

        Call FillGrid815()
    End Sub
    ''' <summary>
    ''' Finds the sum assured for the premium in txtPrm. It starts from premium / rate * 1000,
    ''' rounded down to a multiple of 5000. It then adds 5000 before each test until the modal
    ''' premium reaches the entered one, so the result is always above that starting floor. Example:
    ''' premium 10000 at rate 50 gives a floor of 200000, and the first sum assured tested is
    ''' 205000.
    ''' </summary>
    Private Sub CalSaFromPre815()
        Dim grRate As String = "0"
        Dim poRate As String = "0"

        Dim strStdCode1 As String
        Dim bk11 As Integer
        Dim bk12 As Integer
        Dim pptYRS As Integer
        Dim polTR As Integer
        Dim inNBD As Double
        Dim Premr7 As Double
        Dim TrgtSavings As Double
        Dim pa1 As Integer
        Dim PremAmt As Integer
        Dim TrgtSvngs3 As Double
        Dim PlanCode As String
        Dim ModeX As String

        Dim SVSApr As Integer
        Dim rbRate As Double

        Dim RegBonus As Double
        Dim SB1 As Double
        RegBonus = 0
        SB1 = 0
        Dim grp_61 As Boolean
        grp_61 = False
        Dim pol_1 As Boolean
        pol_1 = False
        grRate = "0"
        poRate = "0"
        PlanCode = txtPlanCode.Text
        ' These implicit String-to-Integer conversions rely on Option Strict Off. Empty or
        ' non-numeric text raises InvalidCastException here.
        polTR = Me.ComboPolTerm.Text
        pptYRS = Me.ComboPPT.Text
        PremAmt = Me.txtPrm.Text
        ModeX = Mid(Me.ComboMode.Text, 1, 1)
        pa1 = 0
        SVSApr = 0
        rbRate = 0
        Premr7 = Val(txtPrm.Text)
        ' Val returns 0 for non-numeric text. Math.Round rounds halves to even by default, so 2.5
        ' becomes 2 before the rate lookup.
        inNBD = CInt(Round(Val(Me.txtNBD.Text)))
        ' TPrate is a form-level field, so later routines see the rate looked up last.
        TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, polTR, pptYRS, inNBD)
        bk11 = 0
        bk12 = 0
        bk11 = 0
        RegBonus = TPrate
        TrgtSvngs3 = PremAmt / RegBonus * 1000
        TrgtSavings = TrgtSvngs3 - (TrgtSvngs3 Mod 5000)
        ' The loop ends only once a mode branch below sets bk11 at or above the entered premium.
        ' ComboMode must therefore start with Y, H, Q, M, E or S.
        Do Until bk11 >= PremAmt
            TrgtSavings = TrgtSavings + 5000
            If txtEntryAge.Text.CompareTo(Convert.ToString(17)) > 0 Then
                If TrgtSavings > 5000000 Then
                    strStdCode1 = Convert.ToString(5000000)
                Else
                    strStdCode1 = Convert.ToString(TrgtSavings)
                End If
            Else
                strStdCode1 = Convert.ToString(0)
            End If

            CalculateFABrate()
            grRate = txtFABrate.Text
            CalBonusRate(Me.txtPlanCode.Text, Me.ComboPolTerm.Text)

            poRate = Me.txtBonusRate.Text


            SVSApr = 0

            ' SVSApr is a rebate per 1000 of sum assured, chosen by band: 0 up to 195000, 2 from
            ' 200000 to 995000, and 3 from 1000000. The sum assured stays a multiple of 5000, so
            ' every value falls in one of these bands.
            If TrgtSavings <= 195000 Then
                SVSApr = 0
            End If

            If TrgtSavings >= 200000 And TrgtSavings <= 495000 Then
                SVSApr = 2
            End If
            If TrgtSavings >= 500000 And TrgtSavings <= 995000 Then
                SVSApr = 2
            End If
            If TrgtSavings >= 1000000 Then
                SVSApr = 3
            End If
            ' Yearly takes 2% off the rate, half-yearly 1%, quarterly and E nothing, and monthly
            ' adds 5% through the minus sign. The formula then subtracts the rebate, multiplies by
            ' sum assured / 1000 and divides by the number of instalments. Example: rate 50, sum
            ' assured 200000, Y gives (50 - 1 - 2) * 200 = 9400.
            If ModeX.Equals("Y") Then
                bk11 = Round((RegBonus - (RegBonus * 2 / 100) - SVSApr) * TrgtSavings / 1000 / 1)
            End If
            If ModeX.Equals("H") Then
                bk11 = Round((RegBonus - (RegBonus * 1 / 100) - SVSApr) * TrgtSavings / 1000 / 2)
            End If
            If ModeX.Equals("Q") Then
                bk11 = Round((RegBonus - (RegBonus * 0 / 100) - SVSApr) * TrgtSavings / 1000 / 4)
            End If
            If ModeX.Equals("M") Then
                bk11 = Round((RegBonus - (RegBonus * -5 / 100) - SVSApr) * TrgtSavings / 1000 / 12)
            End If
            If ModeX.Equals("E") Then
                bk11 = Round((RegBonus - (RegBonus * 0 / 100) - SVSApr) * TrgtSavings / 1000 / 12)
            End If
            ' For single premium the rebate is a percentage of the rate instead. Example: (50 - 50
            ' * 2 / 100) * 200 = 9800.
            If ModeX.Equals("S") Then
                bk11 = Round((RegBonus - (RegBonus * SVSApr / 100)) * TrgtSavings / 1000)
            End If
        Loop

        ' txtPrm is replaced with the premium of the found sum assured, which can exceed the entry
        ' by up to one step's worth.
        txtPrm.Text = bk11
        txtSA.Text = TrgtSavings
    End Sub

    ''' <summary>
    ''' Finds the sum assured for the maturity amount in txtMatAmt. It starts at 100000 and adds
    ''' 5000 before each test, so the smallest result is 105000. It stops at the first sum assured
    ''' whose maturity, rounded, reaches the entry.
    ''' </summary>
    Private Sub CalSaFromMat815()
        Dim grRate As String = "0"
        Dim poRate As String = "0"

        Dim strStdCode1 As String
        Dim bk11 As Integer
        Dim bk12 As Integer
        Dim pptYRS As Integer
        Dim polTR As Integer
        Dim inNBD As Double
        Dim Premr7 As Double
        Dim TrgtSavings As Double
        Dim Mat7 As Integer
        Dim pa1 As Integer
        Dim TrgtSvngs3 As Double
        Dim Trgt_Mat As Double
        Dim PlanCode As String
        Dim ModeX As String

        Dim SVSApr As Integer
        Dim fabr As Double
        Dim rbRate As Double

        Dim RegBonus As Double
        Dim SB1 As Double
        RegBonus = 0
        SB1 = 0
        Dim grp_61 As Boolean
        grp_61 = False
        Dim pol_1 As Boolean
        pol_1 = False
        poRate = "0"
        grRate = "0"
        PlanCode = txtPlanCode.Text
        polTR = Me.ComboPolTerm.Text
        pptYRS = Me.ComboPPT.Text
        Trgt_Mat = 0
        Mat7 = Me.txtMatAmt.Text
        ModeX = Mid(Me.ComboMode.Text, 1, 1)
        pa1 = 0
        SVSApr = 0
        TrgtSvngs3 = 0
        Premr7 = Val(txtPrm.Text)
        inNBD = CInt(Round(Val(Me.txtNBD.Text)))
        TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, polTR, pptYRS, inNBD)
        bk11 = 0
        bk12 = 0
        bk11 = 0
        RegBonus = TPrate
        TrgtSavings = 100000
        Do Until Trgt_Mat >= Mat7
            TrgtSavings = TrgtSavings + 5000
            If txtEntryAge.Text.CompareTo(Convert.ToString(17)) > 0 Then
                If TrgtSavings > 5000000 Then
                    strStdCode1 = Convert.ToString(5000000)
                Else
                    strStdCode1 = Convert.ToString(TrgtSavings)
                End If
            Else
                strStdCode1 = Convert.ToString(0)
            End If

            ' The rates are re-read from txtFABrate and txtBonusRate after these calls on every
            ' step. Convert.ToSingle throws FormatException if either box holds empty or
            ' non-numeric text.
            CalculateFABrate()
            grRate = txtFABrate.Text
            CalBonusRate(Me.txtPlanCode.Text, Me.ComboPolTerm.Text)

            poRate = Me.txtBonusRate.Text
            SVSApr = 0

            If TrgtSavings <= 195000 Then
                SVSApr = 0
            End If

            If TrgtSavings >= 200000 And TrgtSavings <= 495000 Then
                SVSApr = 2
            End If
            If TrgtSavings >= 500000 And TrgtSavings <= 995000 Then
                SVSApr = 2
            End If
            If TrgtSavings >= 1000000 Then
                SVSApr = 3
            End If
            ' Bonus accrues on each 1000 of sum assured for every year of ComboPolTerm, and the
            ' FAB amount is a single per-1000 addition. Example: bonus rate 40, term 20, FAB 0,
            ' sum assured 105000 gives 84000 + 105000 = 189000.
            rbRate = Convert.ToSingle(poRate) * TrgtSavings * Convert.ToSingle(Me.ComboPolTerm.Text) / 1000
            fabr = Convert.ToSingle(grRate) * TrgtSavings / 1000
            Trgt_Mat = Round(rbRate + fabr + TrgtSavings)
        Loop
        ' txtMatAmt is replaced with the maturity reached, which may exceed the typed amount by up
        ' to one 5000 step's worth.
        txtMatAmt.Text = Trgt_Mat
        txtSA.Text = TrgtSavings
    End Sub
    ''' <summary>
    ''' Stops with a message when the maturity box is empty. Otherwise it passes plan code, rounded
    ''' NBD, term, premium paying term, maturity and fixed arguments to AllCal.PCfromMT. It writes
    ''' element 6 of a clone of the returned object into txtSA.
    ''' </summary>
    Private Sub CalSaFromMatAllNewPlan()
        If txtMatAmt.Text = "" Then
            MsgBox("Maturity Blank")
            txtMatAmt.Focus()
            GoTo JUMP
        End If
        Dim NBD1 As Double
        Dim GrRate1 As String
        Dim PoRate1 As String
        Dim PremRate1 As String
        Dim PlanCode1 As String
        Dim Mode5 As String
        Dim FABR As Double
        Dim SAPR As Double
        Dim GI As Double
        Dim SA As Double
        Dim BI As Double
        Dim EntAge1 As Integer
        Dim PPT As Integer
        Dim PolTR As Integer
        Dim Mat1 As Integer
        Dim Ben_Int As Integer
        SA = 0
        PlanCode1 = Me.txtPlanCode.Text
        PoRate1 = "0"
        GrRate1 = "0"
        PremRate1 = "0"
        Mode5 = Mid(ComboMode.Text, 1, 1)
        FABR = 0
        SAPR = 0
        GI = 0
        BI = 0

        NBD1 = CInt(Round(Val(Me.txtNBD.Text)))

        PolTR = Me.ComboPolTerm.Text
        PPT = Me.ComboPPT.Text

        EntAge1 = 0

        Mat1 = Me.txtMatAmt.Text
        Ben_Int = 0
        ' Calling Clone and indexing the result is late-bound, which Option Strict Off permits.
        Me.txtSA.Text = AllCal.PCfromMT(Val(PlanCode1), NBD1, PolTR, PPT, Mat1, 40, "No", 0, "No", 0, "No").Clone()(6)
JUMP:
    End Sub
    ''' <summary>
    ''' Finds the sum assured for the premium in txtPrm across plans 814 to 823. It starts from a
    ''' floor estimate and steps by 100000 for 822 and 823, or by 5000 otherwise. On each pass it
    ''' recomputes the plan's rebate and modal premium until that premium reaches the entry, then
    ''' clamps the result to plan limits. It writes only txtSA, so the caller must recompute the
    ''' premium.
    ''' </summary>
    Private Sub CalSaFromPREAllNewPlan()
        If txtPrm.Text = "" Then
            MsgBox("Premium Amount Blank")
            txtPrm.Focus()
            GoTo JUMP
        End If
        Dim FABR1 As Double

        Dim PlanCode1 As String
        Dim GrRate1 As String
        Dim PoRate1 As String
        Dim PremRate1 As String
        Dim Mode5 As String
        Dim GenInt1 As Double
        Dim NBD1 As Double
        Dim PolTR As Integer
        Dim PPT As Integer
        Dim Prem1 As Integer
        Dim BI As Integer
        Dim TrgtMat As Integer
        Dim TotalInv1 As Double
        Dim TrgtMat3 As Double
        Dim TrgtMat4 As Double

        TrgtMat4 = 0
        TrgtMat3 = 0
        FABR1 = 0

        PlanCode1 = Me.txtPlanCode.Text
        GrRate1 = "0"
        PoRate1 = "0"
        PremRate1 = "0"
        Mode5 = Mid(Me.ComboMode.Text, 1, 1)
        GenInt1 = 0

        NBD1 = CInt(Round(Val(Me.txtNBD.Text)))
        PolTR = Me.ComboPolTerm.Text
        PPT = Me.ComboPPT.Text

        TrgtMat = 0

        Prem1 = Me.txtPrm.Text
        BI = 0

        TotalInv1 = TPrates.TPRateTables.TPratesNew(PlanCode1, PolTR, PPT, NBD1)
        ' Example: premium 12000 at rate 48 gives exactly 250000. The floor stays 250000, and the
        ' first value tested is 255000.
        TrgtMat4 = Prem1 / TotalInv1 * 1000
        If PlanCode1 = "822" Or PlanCode1 = "823" Then
            TrgtMat3 = TrgtMat4 - (TrgtMat4 Mod 100000)
        Else
            TrgtMat3 = TrgtMat4 - (TrgtMat4 Mod 5000)
        End If

        ' TrgtMat is 0 at this point, so any positive premium enters LOOPZ. A premium of 0 or less
        ' skips the search and keeps the floor.
        GoTo JUMPZ
LOOPZ:
        If PlanCode1 = "822" Or PlanCode1 = "823" Then
            TrgtMat3 = TrgtMat3 + 100000
        Else
            TrgtMat3 = TrgtMat3 + 5000
        End If
        BI = 0
        ' For 822 and 823 no band block applies, so BI stays 0 for them.
        If PlanCode1 = "814" Or PlanCode1 = "820" Or PlanCode1 = "821" Then
            If TrgtMat3 <= 195000 Then
                BI = 0
            End If
            If TrgtMat3 >= 200000 And TrgtMat3 <= 495000 Then
                BI = 2
            End If
            If TrgtMat3 >= 500000 Then
                BI = 3
            End If
        End If

        If PlanCode1 = "815" Then
            If TrgtMat3 <= 195000 Then
                BI = 0
            End If
            If TrgtMat3 >= 200000 And TrgtMat3 <= 495000 Then
                BI = 2
            End If
            If TrgtMat3 >= 500000 And TrgtMat3 <= 995000 Then
                BI = 2
            End If
            If TrgtMat3 >= 1000000 Then
                BI = 3
            End If
        End If
        ' For single premium, 818 uses 5 as a percentage of the rate. Other modes use 2 per 1000,
        ' from 300000 upward.
        If PlanCode1 = "818" Then
            If Mode5 = "S" Then
                If TrgtMat3 <= 295000 Then
                    BI = 0
                End If
                If TrgtMat3 >= 300000 Then
                    BI = 5
                End If
            Else
                If TrgtMat3 <= 295000 Then
                    BI = 0
                End If
                If TrgtMat3 >= 300000 Then
                    BI = 2
                End If
            End If


        End If
        ' The bands depend on the term. Terms other than 9, 12 and 15 leave BI at 0.
        If PlanCode1 = "816" Then
            If PolTR = 9 Then
                If TrgtMat3 < 75000 Then
                    BI = 0
                End If
                If TrgtMat3 >= 75000 And TrgtMat3 < 150000 Then
                    BI = 6
                End If
                If TrgtMat3 >= 150000 Then
                    BI = 8
                End If
            End If
            If PolTR = 12 Then
                If TrgtMat3 < 75000 Then
                    BI = 0
                End If
                If TrgtMat3 >= 75000 And TrgtMat3 < 150000 Then
                    BI = 4
                End If
                If TrgtMat3 >= 150000 Then
                    BI = 6
                End If
            End If
            If PolTR = 15 Then
                If TrgtMat3 < 150000 Then
                    BI = 0
                End If
                If TrgtMat3 >= 150000 And TrgtMat3 < 300000 Then
                    BI = 3
                End If
                If TrgtMat3 >= 300000 Then
                    BI = 5
                End If
            End If

        End If
        ' For 817, BI is a whole amount rather than a rate. Example: 150000 gives 150 * 18 = 2700,
        ' which is subtracted from the total premium further down.
        If PlanCode1 = "817" Then
            If TrgtMat3 >= 50000 And TrgtMat3 <= 95000 Then
                BI = (TrgtMat3 \ 1000) * 0
            End If
            If TrgtMat3 >= 100000 And TrgtMat3 <= 195000 Then
                BI = (TrgtMat3 \ 1000) * 18
            End If
            If TrgtMat3 >= 200000 And TrgtMat3 <= 295000 Then
                BI = (TrgtMat3 \ 1000) * 25
            End If
            If TrgtMat3 >= 300000 And TrgtMat3 <= 999999500 Then
                BI = (TrgtMat3 \ 1000) * 30
            End If
        End If


        ' This uses the same mode adjustments as CalSaFromPre815. Plans 816 and 817 are priced
        ' below only in mode S, and 822 and 823 only in Y and H.
        If PlanCode1 = "814" Or PlanCode1 = "815" Or PlanCode1 = "820" Or PlanCode1 = "821" Then
            If Mode5 = "S" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * BI / 100)) * TrgtMat3 / 1000)
            End If
            If Mode5 = "Y" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 2 / 100) - BI) * TrgtMat3 / 1000 / 1)
            End If
            If Mode5 = "H" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 1 / 100) - BI) * TrgtMat3 / 1000 / 2)
            End If
            If Mode5 = "Q" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 0 / 100) - BI) * TrgtMat3 / 1000 / 4)
            End If
            If Mode5 = "M" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * -5 / 100) - BI) * TrgtMat3 / 1000 / 12)
            End If
            If Mode5 = "E" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 0 / 100) - BI) * TrgtMat3 / 1000 / 12)
            End If
        End If


        If PlanCode1 = "818" Then
            If Mode5 = "Y" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 2 / 100) - BI) * TrgtMat3 / 1000 / 1)
            End If
            If Mode5 = "H" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 1 / 100) - BI) * TrgtMat3 / 1000 / 2)
            End If

            If Mode5 = "Q" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 0 / 100) - BI) * TrgtMat3 / 1000 / 4)
            End If
            If Mode5 = "M" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * -5 / 100) - BI) * TrgtMat3 / 1000 / 12)
            End If
            If Mode5 = "E" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 0 / 100) - BI) * TrgtMat3 / 1000 / 12)
            End If
            If Mode5 = "S" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * BI / 100)) * TrgtMat3 / 1000)
            End If
        End If
        If PlanCode1 = "816" Then
            If Mode5 = "S" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * BI / 100)) * TrgtMat3 / 1000)
            End If
        End If
        If PlanCode1 = "817" Then
            If Mode5 = "S" Then
                TrgtMat = Round(((TotalInv1) * (TrgtMat3 / 1000)) - BI)
            End If
        End If
        If PlanCode1 = "822" Or PlanCode1 = "823" Then
            If Mode5 = "Y" Then
                TrgtMat = Round((TotalInv1 - (TotalInv1 * 0 / 100) - BI) * TrgtMat3 / 1000 / 1)
            End If
            If Mode5 = "H" Then
                ' For 822 and 823, half-yearly adds 2% to the rate.
                TrgtMat = Round((TotalInv1 - (TotalInv1 * -2 / 100) - BI) * TrgtMat3 / 1000 / 2)
            End If

        End If

JUMPZ:
        ' The search stops at the first sum assured whose rounded premium is at least the entered
        ' premium.
        If TrgtMat < Prem1 Then GoTo LOOPZ

        ' The limits are applied after the search, so a clamped sum assured no longer matches the
        ' entered premium. Example: a search ending at 60000 for 815 becomes 100000.
        If (PlanCode1 = "814" And TrgtMat3 < 100000) Or (PlanCode1 = "815" And TrgtMat3 < 100000) Or (PlanCode1 = "820" And TrgtMat3 < 100000) Or (PlanCode1 = "821" And TrgtMat3 < 100000) Then
            TrgtMat3 = 100000
        End If

        If PlanCode1 = "817" And TrgtMat3 < 50000 Then
            TrgtMat3 = 50000
        End If


        If PlanCode1 = "822" And TrgtMat3 < 600000 Then
            TrgtMat3 = 600000
        End If

        If PlanCode1 = "822" And TrgtMat3 > 2400000 Then
            TrgtMat3 = 2400000
        End If

        If PlanCode1 = "823" And TrgtMat3 < 2500000 Then
            TrgtMat3 = 2500000
        End If

        If PlanCode1 = "818" Then
            If Mode5 = "S" And TrgtMat3 < 150000 Then
                TrgtMat3 = 150000
            End If

            If Mode5 <> "S" And TrgtMat3 < 100000 Then
                TrgtMat3 = 100000
            End If
        End If

        If PlanCode1 = "816" Then

            ' Only the branch for the policy term in use can raise the minimum.
            If PolTR = 9 And TrgtMat3 < 35000 Then
                TrgtMat3 = 35000
            ElseIf PolTR = 12 And TrgtMat3 < 50000 Then
                TrgtMat3 = 50000
            ElseIf PolTR = 15 And TrgtMat3 < 70000 Then
                TrgtMat3 = 70000

            End If
        End If

        txtSA.Text = TrgtMat3
JUMP:

    End Sub

    ''' <summary>
    ''' Clears the other radio buttons, so only the sum-assured path runs, and fixes both bonus
    ''' rates at 75. The IRR step uses an annual premium: txtPrm times instalments per year, with S
    ''' and Y as 1, H as 2, Q as 4 and M as 12. Any other mode gives 0.
    ''' </summary>
    Private Sub CalAllValues159()
        Dim vrModeFactor As Double
        Dim Mode As Integer

        ' This leaves stopDisplayBit False on every call.
        If stopDisplayBit = True Then
            stopDisplayBit = False
        End If
        RadioPrm.Checked = False
        RadioMat.Checked = False
        LblSubsPrm.Text = "Including SB payments"
        LblSubsPrm.Visible = True
        LblSubsPrm.Enabled = True
        txtBonusRate.Text = "75"
        txtDBR.Text = "75"
        If RadioSA.Checked = True Then
            Calprm159()
            ' Maturity is computed only when a positive premium resulted.
            If Val(txtPrm.Text) > 0 Then
                calmaturityamount159()
            End If
        End If
        FILLGRID159()

        vrModeFactor = 0
        Mode = 0
        If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
            Mode = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
            Mode = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
            Mode = 2
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
            Mode = 4
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "M" Then
            Mode = 12
        End If
        vrModeFactor = Val(txtPrm.Text) * Mode

        Dim polTR As Integer
        polTR = Round(Val(Me.ComboPolTerm.Text))
        ' For regular premiums, a fee of cmbTXR03 percent is applied on an annual premium capped
        ' at 100000. It is deducted only when ten times the annual premium is at most the sum
        ' assured. Example: annual 20000 at rate 2 gives a fee of 400; with sum assured 250000,
        ' the 19600 that remains goes to CalIRR159R.
        If Val(Me.ComboPPT.Text) <> 1 Then
            Dim PolicyFee As Double
            PolicyFee = vrModeFactor
            If PolicyFee > 100000 Then
                PolicyFee = 100000
            End If
            Dim PolFeeRate As Double
            PolFeeRate = Val(cmbTXR03.Text)

            Dim PolFeeY As Double
            PolFeeY = Round(PolicyFee * PolFeeRate / 100)
            If (vrModeFactor * 10) <= Val(txtSA.Text) Then vrModeFactor = vrModeFactor - PolFeeY
            Dim intPpt As Integer
            intPpt = Round(Val(Me.ComboPPT.Text) - 0)
            CalIRR159R(polTR, vrModeFactor, Val(Me.txtMatAmt.Text), intPpt, Val(Me.txtSA.Text))
        Else
            ' With a premium paying term of 1 the single-premium IRR runs without any fee
            ' deduction.
            CalIRR159S(polTR, vrModeFactor, Val(Me.txtMatAmt.Text), Val(Me.ComboPPT.Text), Val(Me.txtSA.Text))
        End If

    End Sub
    ''' <summary>
    ''' On the premium path the entered premium is kept, because the premium is not recomputed after
    ''' CalSAfromPRM814820821. The maturity path derives the sum assured, reprices it and then
    ''' computes maturity.
    ''' </summary>
    Private Sub CalAllValues814820821()

        If RadioSA.Checked = True Then
            Calprm814820821()
            CalMaturity814820821()
        End If
        If RadioPrm.Checked = True Then

            CalSAfromPRM814820821()
            CalMaturity814820821()
        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal814820821()
            Calprm814820821()
            CalMaturity814820821()

        End If
        FillGrid814820821()
    End Sub
    ''' <summary>
    ''' Prices the sum assured in txtSA using the same rebate bands and mode adjustments as the plan
    ''' search, and writes the premium to txtPrm.
    ''' </summary>
    Private Sub Calprm814820821()

        Dim premiumMode As String
        Dim polTr As Integer
        Dim pptYRS As Integer
        Dim PlanCode As String
        Dim inNBD As Integer
        Dim Prem_Rate As Double
        Dim SumAssured As Double
        Dim Prem_Bks1 As Double
        Dim Le_amount1 As Double
        Dim Le_percentage As Double
        Dim Prem_mode As Double

        Le_percentage = 0
        Le_amount1 = 0
        Prem_Rate = 0
        Prem_Bks1 = 0
        Dim grp_61 As Boolean
        grp_61 = False
        PlanCode = txtPlanCode.Text
        polTr = Me.ComboPolTerm.Text
        pptYRS = Me.ComboPPT.Text
        premiumMode = Mid(Me.ComboMode.Text, 1, 1)
        inNBD = 0
        ' A sum assured below 100000, including blank text since Val returns 0, is raised to
        ' 100000 in the form itself.
        If Val(txtSA.Text) < 100000 Then txtSA.Text = 100000
        SumAssured = Val(txtSA.Text) 'insert value enter by user 
        Prem_mode = 0
        inNBD = Round(Val(Me.txtNBD.Text))
        If grp_61 = False Then

            TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, polTr, pptYRS, inNBD)
            Prem_Rate = 0


            Prem_Bks1 = TPrate
            Le_amount1 = SumAssured

            Le_percentage = 0

            ' Example: rate 60, sum assured 500000 and mode M give (60 + 3 - 3) * 500 / 12 = 2500.
            If Le_amount1 <= 195000 Then Le_percentage = 0
            If Le_amount1 >= 200000 And Le_amount1 <= 495000 Then Le_percentage = 2
            If Le_amount1 >= 500000 Then Le_percentage = 3
            If premiumMode = "Y" Then Prem_Rate = System.Math.Round((Prem_Bks1 - (Prem_Bks1 * 2 / 100) - Le_percentage) * Le_amount1 / 1000 / 1)
            If premiumMode = "H" Then Prem_Rate = System.Math.Round((Prem_Bks1 - (Prem_Bks1 * 1 / 100) - Le_percentage) * Le_amount1 / 1000 / 2)
            If premiumMode = "Q" Then Prem_Rate = System.Math.Round((Prem_Bks1 - (Prem_Bks1 * 0 / 100) - Le_percentage) * Le_amount1 / 1000 / 4)
            If premiumMode = "M" Then Prem_Rate = System.Math.Round((Prem_Bks1 - (Prem_Bks1 * -5 / 100) - Le_percentage) * Le_amount1 / 1000 / 12)
            If premiumMode = "E" Then Prem_Rate = System.Math.Round((Prem_Bks1 - (Prem_Bks1 * 0 / 100) - Le_percentage) * Le_amount1 / 1000 / 12)
            If premiumMode = "S" Then Prem_Rate = System.Math.Round((Prem_Bks1 - (Prem_Bks1 * Le_percentage / 100)) * Le_amount1 / 1000)
            ' A mode letter outside Y, H, Q, M, E and S leaves the premium at 0.
            txtPrm.Text = Prem_Rate

        End If

        If grp_61 = True Then
            grp_61 = False
            MsgBox("Jt. Life Plan cannot be allowed for age more than 50.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, m.strCompany)
            GoTo JUMP
        End If
JUMP:
    End Sub



End Class
