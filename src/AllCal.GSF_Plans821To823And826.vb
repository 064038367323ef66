' Builds year-by-year benefit illustrations for four plans and adds them as rows to the
' DataGridView the caller passes in. Each routine loops policy years 1 to Term. It takes the
' calendar year from characters 7 to 10 of DOC and the age as Age plus the year offset, then adds
' one row of ten values per year. The two money-back routines (821 and 826) add one extra row
' after the term for the maturity or pension payout. The plan 821 routine relies on shared lookups
' and factors of the class, such as bonus and surrender-value factors, tax multipliers, GetRate
' and PensionFlow2, while 822 and 823 only compute premium and tax-deduction figures.
Imports Perfect_Agent_Plus.X
Imports Perfect_Agent_Plus.Common
Partial Public Class AllCal
    ''' <summary>
    ''' Each row holds calendar year, age, death benefit, benefit including DAB, gross premium, tax
    ''' deduction, net premium, a surrender value, a second value from GetRate and the survival
    ''' payout. A final row after the term carries the maturity amount, or hands that amount to the
    ''' pension flow.
    ''' </summary>
    Public Shared Sub GSF_MB821(Plan As Integer, Age As Integer, Term As Integer, PPT As Integer, DOC As String, SO As Integer, SA As Integer, Premium As Double, DAB As Double, DABYesNo As String, TAX As Double, Bonus As Double, BonusChange As String, Mode As String, ByRef DGV As DataGridView)

        GetGSVF(Plan, Term)
        ' Loan and bonus rates are fetched once as strings and passed unchanged to GetRate in
        ' every year of the loop.
        Dim LaonRate As String = GetLaonRate(Plan, Term)
        Dim BonusRate As String = GetBonusRate(Plan, Term, PPT)

        Dim coun As Integer
        Dim Expr As String
        Dim FabMoneyback, Interest, basicSA, TotalFab, OriginalPrem As Double
        Dim DibleAc, DibleAc2 As Double
        Dim RestSA, AnnSA, DibSum, totalDeath, TotlvenSA As Double
        Dim val2B1, GSV, GSV1 As Double
        Dim ValidAge As String


        Dim BonusO As Double
        Dim Bonu, BonPrm, FPrem As Double
        Dim VazP As Double
        Dim Dying As Double
        Dim SurBonus As Double
        Dim ValidBonu As Double
        Dim YearDOC As Integer
        Dim TotAge As Double
        Dim PlatformFee As Double
        Dim BasicBs As Double
        Dim BonusReal As Double
        Dim AnnCer As Double
        Dim modefactor As Integer
        Dim Certi1 As Double
        Dim ValidDABA, ValidDABP As Integer
        Dim PrmMode As String
        Dim PrmFactor As Double
        Dim TaxRate As Double
        Dim txPrm As Double
        Dim NetPrem As Double

        Dim PremFide As Double
        Dim GrandPrem As Double
        Dim ValidFaPre As Double
        Dim ValidFaBon As Double
        Dim TotalEnd As Double
        Dim val2P1 As Double


        ' Only an exact "Yes" lets the caller's Bonus replace the looked-up rate; the Double is
        ' converted implicitly into the string BonusRate that GetRate receives.
        If BonusChange.Equals("Yes") Then
            BonusRate = Bonus
        End If

        BonPrm = 0
        DibSum = 0
        DibleAc = 0
        BonusReal = 0
        coun = 0
        Expr = Nothing
        ValidAge = Nothing
        YearDOC = 0
        Bonu = 0
        BonusO = 0


        DibleAc2 = 0
        Certi1 = 0


        SurBonus = 0
        AnnCer = 0
        BasicBs = 0
        TotAge = 0


        FabMoneyback = 0
        TotalFab = 0
        Interest = 0
        RestSA = 0
        AnnSA = 0
        TotlvenSA = 0
        totalDeath = 0


        txPrm = 0
        NetPrem = 0
        val2B1 = 0
        GSV1 = 0
        basicSA = 0
        PrmMode = Nothing
        val2P1 = 0

        GrandPrem = 0
        ValidFaBon = 0

        ValidBonu = 0
        '____________________________________
        Do While (coun < Term)
            Expr = "Y"
            coun = coun + 1
            ValidAge = Age + coun - 1
            ' DOC must have at least ten characters, with the year at positions 7 to 10 (e.g.
            ' "15/08/2020" gives 2020); a shorter string throws ArgumentOutOfRangeException.
            YearDOC = CInt(DOC.Substring(6, 4)) + coun - 1
            basicSA = SA
            Bonu = 1.25

            BonusO = m.Bonus2013(Term, Plan)
            OriginalPrem = Premium


            PrmFactor = 0
            ' String.Equals is case-sensitive: only "Yes" overrides BonusO here, as it does the
            ' BonusRate above.
            If BonusChange.Equals("Yes") Then
                BonusO = Bonus
            End If


            ' Bonus accrued to the end of this year, per thousand of sum assured: BonusO 40, SA
            ' 100000 and year 3 give 40*100000*3/1000 = 12000.
            SurBonus = Math.Round(BonusO * basicSA * coun / 1000)
            ' FabMoneyback is computed only from year 15 on; before that it keeps its initial 0,
            ' so Interest below stays 0 in years 1 to 14.
            If (coun >= 15) Then
                FabMoneyback = m.FabMoneyBack(Fix(basicSA), coun)
            Else
                TotalFab = 0
            End If
            If Expr.Equals("N") Then
                FabMoneyback = 0
            End If
            TotalFab = FabMoneyback
            Interest = Math.Round(basicSA * FabMoneyback / 1000)
            RestSA = 0
            AnnSA = 0
            BasicBs = AnnCer
            TotAge = BonusReal
            PrmMode = Mode
            modefactor = 0
            ' Maps the first letter of the mode to installments per year: Y or S is 1, H is 2, Q
            ' is 4, M or E is 12; any other letter leaves 0.
            If (PrmMode.Substring(0, 1).Equals("Y") OrElse PrmMode.Substring(0, 1).Equals("S")) Then
                modefactor = 1
            ElseIf (PrmMode.Substring(0, 1).Equals("H")) Then
                modefactor = 2
            ElseIf (PrmMode.Substring(0, 1).Equals("Q")) Then
                modefactor = 4
            ElseIf (PrmMode.Substring(0, 1).Equals("M")) Then
                modefactor = 12
            ElseIf (PrmMode.Substring(0, 1).Equals("E")) Then
                modefactor = 12
            End If

            ' DibleAc is only updated a few lines further down, so this fee uses the previous
            ' year's DAB amount and is 0 in year 1. It only affects BonPrm on the age-over-70
            ' path.
            PlatformFee = DibleAc / 1000 / modefactor
            FPrem = 0

            ' The DAB amount counts toward the benefit only while the age is 70 or under.
            If (CInt(ValidAge) <= 70) Then
                DibleAc = DAB
            Else
                DibleAc = 0
            End If
            If (coun > Term) Then
                BonPrm = 0
                totalDeath = 0
                If (PrmMode.Substring(0, 1).Equals("Y")) Then
                    FPrem = Premium
                ElseIf (PrmMode.Substring(0, 1).Equals("H")) Then
                    FPrem = Premium * 2
                ElseIf (PrmMode.Substring(0, 1).Equals("Q")) Then
                    FPrem = Premium * 4
                ElseIf (PrmMode.Substring(0, 1).Equals("M")) Then
                    FPrem = Premium * 12
                ElseIf (PrmMode.Substring(0, 1).Equals("E")) Then
                    FPrem = Premium * 12
                End If
            Else
                If CInt(ValidAge) > 70 Then
                    BonPrm = BonPrm - PlatformFee
                    totalDeath = Math.Round(BonPrm * modefactor)
                Else

                    ' Sets the annual premium (FPrem) and the rider charge per installment for
                    ' each mode. DAB 100000 gives round(115) = 115 yearly, round(57.5) = 58
                    ' half-yearly, round(28.75) = 29 quarterly and round(9.58) = 10 monthly.
                    ' PrmFactor records the installment count used for the displayed premium.
                    If PrmMode.Substring(0, 1).Equals("Y") Then
                        BonPrm = Premium
                        totalDeath = BonPrm
                        GrandPrem = Premium
                        FPrem = Premium
                        DibleAc2 = Math.Round(DAB * 0.00115)
                        PrmFactor = 1
                    ElseIf PrmMode.Substring(0, 1).Equals("H") Then
                        BonPrm = Premium
                        totalDeath = BonPrm * 2
                        GrandPrem = Premium * 2
                        FPrem = Premium * 2
                        DibleAc2 = Math.Round(DAB * 0.00115 / 2)
                        PrmFactor = 2
                    ElseIf PrmMode.Substring(0, 1).Equals("Q") Then
                        BonPrm = Premium
                        totalDeath = BonPrm * 4
                        GrandPrem = Premium * 4
                        FPrem = Premium * 4
                        DibleAc2 = Math.Round(DAB * 0.00115 / 4)
                        PrmFactor = 4
                    ElseIf PrmMode.Substring(0, 1).Equals("M") Then
                        BonPrm = Premium
                        totalDeath = BonPrm * 12
                        GrandPrem = Premium * 12
                        FPrem = Premium * 12
                        DibleAc2 = Math.Round(DAB * 0.00115 / 12)
                        PrmFactor = 12
                    ElseIf PrmMode.Substring(0, 1).Equals("E") Then
                        BonPrm = Premium
                        totalDeath = BonPrm * 12
                        GrandPrem = Premium * 12
                        FPrem = Premium * 12
                        DibleAc2 = Math.Round(DAB * 0.00115 / 12)
                        PrmFactor = 12
                    End If
                End If

            End If

            ' VazP and Dying are per-year percentages applied to premiums paid and to accrued
            ' bonus to form the guaranteed surrender value.
            VazP = GSVofPRmsPlan821(coun)
            Dying = GSVofBonusesPlan821(coun)
            ' Premiums paid are counted for at most 20 years, so from year 21 on GrandPrem stays
            ' at 20 annual premiums.
            If (coun <= 20) Then
                GrandPrem = FPrem * coun
            Else
                GrandPrem = FPrem * 20
            End If
            GSV = Math.Round(GrandPrem * VazP / 100 + SurBonus * Dying / 100)

            Dim calyear1 As Integer = coun - 1
            PremFide = 0
            ' Bonus accrued through the previous year, e.g. BonusO 40 and SA 100000 in year 8 give
            ' 40*100000*7/1000 = 28000.
            TotalEnd = Math.Round(BonusO * basicSA * calyear1 / 1000)

            ValidFaPre = 0

            ' Bands by policy year: years 1 to 5 keep the full sum assured, 6 to 9 keep 85%, 10 to
            ' 14 keep 70%, 15 to 19 fall to the Else with 55%, and 20 onward keep 40%. In each
            ' band GSV is reduced by the complementary share of SA.
            If coun < 6 Then
                ValidFaPre = basicSA
            ElseIf coun > 5 AndAlso coun < 10 Then
                GSV = GSV - (basicSA * 0.15)
                ValidFaPre = basicSA * 0.85
            ElseIf coun >= 10 AndAlso coun < 15 Then
                ValidFaPre = basicSA * 0.7
                GSV = GSV - (basicSA * 0.3)
            ElseIf coun < 15 OrElse coun >= 20 Then
                ValidFaPre = basicSA * 0.4
                GSV = GSV - (basicSA * 0.6)
            Else
                ValidFaPre = basicSA * 0.55
                GSV = GSV - (basicSA * 0.45)
            End If
            ' Before year 20 the kept sum is scaled by years completed over 20, e.g. year 8 with
            ' 85000 gives 85000*7/20 = 29750, plus TotalEnd; from year 20 the full kept sum is
            ' used.
            PremFide = If(coun < 20, ValidFaPre * (coun - 1) / 20, ValidFaPre)

            PremFide = PremFide + TotalEnd

            val2P1 = FindSVFactorEND(coun - 1, Term)

            val2B1 = Math.Round((PremFide * val2P1 / 100))
            ValidFaBon = 0

            ' The surrender value shown is the larger of the guaranteed value and the factor-based
            ' special value.
            If (val2B1 <= GSV) Then
                ValidFaBon = GSV
            Else
                ValidFaBon = val2B1
            End If
            ' 90% of that value, rounded down to a multiple of 250: 40100 gives 36090, minus 90,
            ' leaving 36000.
            GSV1 = ValidFaBon * 0.9
            GSV1 = GSV1 - (GSV1 Mod 250)

            If (coun < 4) Then
                ValidFaBon = 0
                val2B1 = 0
                GSV1 = 0
            End If

            ' Survival payouts of 15% of SA fall only in years 6, 11, 16 and 21; every other year
            ' shows 0.
            Select Case coun
                Case 6, 11, 16, 21

                    Certi1 = basicSA * 0.15
                Case Else
                    Certi1 = 0
            End Select

            DibSum = Bonu
            ' Death benefit is 125% of SA plus accrued bonus and Interest. BasicBs is taken from
            ' AnnCer, which stays 0.
            ValidBonu = basicSA * Bonu + BasicBs + SurBonus + Interest

            TotlvenSA = DibleAc + ValidBonu
            TaxRate = TAX
            Dim calprem1 As Double = 0
            ' DABYesNo must be exactly "No" to drop the rider charge; any other text keeps it in
            ' the premium.
            If (DABYesNo.Equals("No")) Then
                DibleAc2 = 0
            End If
            ' OriginalPrem is reset to Premium at the start of each year, so the rider charge is
            ' added once per year, not accumulated.
            OriginalPrem = OriginalPrem + DibleAc2
            totalDeath = OriginalPrem + DibleAc2
            ' The premium per installment is multiplied by the first-year factor in year 1 and the
            ' later-year factor afterwards, then by the installment count. If PrmFactor stayed 0,
            ' the displayed premium is 0.
            If (coun > 1) Then
                If (totalDeath > 0) Then
                    totalDeath = Math.Round(OriginalPrem * RestYear_Tax) * PrmFactor
                End If
            Else
                If (totalDeath > 0) Then
                    totalDeath = Math.Round(OriginalPrem * FirstYear_Tax) * PrmFactor
                End If

            End If
            ' No premium is shown after year 20, which matches the 20-year cap on premiums paid
            ' used for GSV.
            If coun > 20 Then
                totalDeath = 0
                NetPrem = 0
                txPrm = 0
            End If
            ' The tax deduction is computed on at most 100000 of premium: 150000 at TAX 30 gives
            ' 30000 deducted and 120000 net.
            calprem1 = If(totalDeath <= 100000, totalDeath, 100000)
            txPrm = Math.Round(calprem1 * TaxRate / 100)
            NetPrem = totalDeath - txPrm


            ' Mode is reassigned here and keeps its new value into later iterations, so from year
            ' 2 on PrmMode sees the one-letter result. A mode containing "SS" or "NACH" becomes
            ' "M", and a remaining "S" becomes "O".
            If Mode.Contains("SS") OrElse Mode.Contains("NACH") Then
                Mode = "M"
            End If
            Mode = Mode.Substring(0, 1)
            If (Mode.Equals("S")) Then
                Mode = "O"
            End If
            Dim ss() As Integer
            ss = GetRate(BonusRate, LaonRate, Convert.ToString(coun), Mode, Premium, basicSA, Term, PPT)

            ValidDABA = ss(0)
            ValidDABP = ss(1)

            ' The last two surrender columns take GetRate's second element; val2B1 takes the
            ' first, which is not shown in the row.
            GSV1 = ValidDABP
            val2B1 = ValidDABA


            ' Fix truncates each value toward zero before CInt, so fractions never round up in the
            ' grid.
            DGV.Rows.Add(YearDOC, CInt(ValidAge), Math.Round(CInt(Fix(ValidBonu))), Math.Round(CInt(Fix(TotlvenSA))), Math.Round(CInt(Fix(totalDeath))), Math.Round(CInt(Fix(txPrm))), Math.Round(CInt(Fix(NetPrem))), Math.Round(CInt(Fix(ValidFaBon))), Math.Round(CInt(Fix(GSV1))), Math.Round(CInt(Fix(Certi1))))
        Loop

        ' This check is for uppercase "YES", unlike the "Yes" checks used elsewhere.
        If ConvertToPension.Equals("YES") Then
            ValidAge = CInt(ValidAge) + 1
            YearDOC = YearDOC + 1
            ' Maturity is SA plus final accrued bonus and Interest, less the 60% of SA paid as
            ' survival benefits. SA 100000 with 80000 bonus and no Interest gives 120000.
            Certi1 = basicSA + SurBonus + Interest - (basicSA * 0.6)
            Dim tx1 As Integer = 0
            ' The percentage PensionRet818 of the maturity is shown as a cash row. The remainder,
            ' divided by FirstYear_Tax189, becomes the pension purchase amount handed to
            ' PensionFlow2, which gets the next age and year and the same grid.
            Dim topnarang As Integer = Math.Round(Certi1 * PensionRet818 / 100)
            tx1 = Math.Round((Certi1 - topnarang) / FirstYear_Tax189)
            DGV.Rows.Add(YearDOC, CInt(ValidAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(Fix(topnarang)))
            PensionFlow2(tx1, ValidAge, YearDOC, pensionNo, DGV)
        Else

            ValidAge = CInt(ValidAge) + 1
            YearDOC = YearDOC + 1
            ' Without pension conversion, one zero-filled row with the full maturity amount in the
            ' last column closes the table.
            Certi1 = basicSA + SurBonus + Interest - (basicSA * 0.6)
            DGV.Rows.Add(YearDOC, CInt(ValidAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(Certi1))))
        End If

    End Sub
    '___________________________________________ Start GSF_ENDOW822 ______________________________________
    Public Shared Sub GSF_ENDOW822(Plan As Integer, Age As Integer, Term As Integer, PPT As Integer, DOC As String, SO As Integer, SA As Integer, Premium As Double, DAB As Double, DABYesNo As String, TAX As Double, Bonus As Double, BonusChange As String, Mode As String, ByRef DGV As DataGridView)

        ' Fills one row per year with SA in both benefit columns, the annual premium and its tax
        ' deduction; the last three columns are always 0. The 823 routine below runs the same
        ' steps.
        Dim Expr As String = Nothing
        Dim DibleAc As Double = 0
        Dim bs As Double = 0
        Dim DibSum As Double = 0
        Dim coun As Integer = 0
        Dim ValidTax As Double
        Dim Officer As Double = 0
        Dim WkSA As Double = 0
        Dim Premium_Waiver As Double = 0
        Dim EndorPrm As Double = 0
        Dim Policy As Double = 0
        Dim ValidAge As String = Nothing
        Dim YearDOC As Integer = 0
        Do While (coun < Term)
            coun = coun + 1
            Expr = Mode
            ValidAge = Age + coun - 1
            YearDOC = CInt(DOC.Substring(6, 4)) + coun - 1
            WkSA = SA
            Officer = 1
            Dim FirstYear_Tax As Integer = 0
            If (Expr.Substring(0, 1).Equals("Y") OrElse Expr.Substring(0, 1).Equals("S")) Then
                FirstYear_Tax = 1
            ElseIf Expr.Substring(0, 1).Equals("H") Then
                FirstYear_Tax = 2
            End If
            ' Only Y and H set a premium: the installment is multiplied by FiserYear_Tax822 and
            ' doubled for half-yearly. Other modes leave DibleAc at 0.
            If (Expr.Substring(0, 1).Equals("Y")) Then
                EndorPrm = Premium
                DibleAc = Math.Round(EndorPrm * FiserYear_Tax822)
            ElseIf (Expr.Substring(0, 1).Equals("H")) Then
                EndorPrm = Premium
                DibleAc = (Math.Round(EndorPrm * FiserYear_Tax822) * 2)
            End If
            bs = WkSA
            DibSum = bs
            ValidTax = TAX
            If Expr.Substring(0, 1).Equals("S") Then
                ValidTax = 0
            Else
                ' No deduction for mode S, for a term under 10, or when SA is under ten times the
                ' annual premium. SA 100000 with premium 12000 gives a ratio of 8.33, so the tax
                ' is 0. With a zero premium the ratio is infinite and TAX is kept, but applies to
                ' 0.
                If Term < 10 Then
                    ValidTax = 0
                Else
                    If ((WkSA / DibleAc) < 10) Then
                        ValidTax = 0
                    End If
                End If
            End If
            Dim calprem As Double = 0
            ' The deduction base is capped at 100000 of premium per year.
            calprem = If(DibleAc <= 100000, DibleAc, 100000)
            Policy = Math.Round(calprem * ValidTax / 100)
            Premium_Waiver = DibleAc - Policy
            ' Net premium is the annual premium minus the deduction, all truncated toward zero.
            DGV.Rows.Add(YearDOC, CInt(ValidAge), Math.Round(CInt(Fix(bs))), Math.Round(CInt(Fix(DibSum))), Math.Round(CInt(Fix(DibleAc))), Math.Round(CInt(Fix(Policy))), Math.Round(CInt(Fix(Premium_Waiver))), Math.Round(0), Math.Round(0), Math.Round(0))

        Loop
    End Sub
    '---------------------------------- Start GSF_ENDOW823 -----------------------------------
    Public Shared Sub GSF_ENDOW823(Plan As Integer, Age As Integer, Term As Integer, PPT As Integer, DOC As String, SO As Integer, SA As Integer, Premium As Double, DAB As Double, DABYesNo As String, TAX As Double, Bonus As Double, BonusChange As String, Mode As String, ByRef DGV As DataGridView)

        ' Computes the same premium and tax rows as the 822 routine, step for step, and likewise
        ' adds no row after the term.
        Dim Expr As String = Nothing
        Dim DibleAc As Double = 0
        Dim bs As Double = 0
        Dim DibSum As Double = 0
        Dim coun As Integer = 0
        Dim ValidTax As Double
        Dim Officer As Double = 0
        Dim WkSA As Double = 0
        Dim Premium_Waiver As Double = 0
        Dim EndorPrm As Double = 0
        Dim Policy As Double = 0
        Dim ValidAge As String = Nothing
        Dim YearDOC As Integer = 0
        Do While (coun < Term)
            coun = coun + 1
            Expr = Mode
            ValidAge = Age + coun - 1
            YearDOC = CInt(DOC.Substring(6, 4)) + coun - 1
            WkSA = SA
            Officer = 1
            Dim FirstYear_Tax As Integer = 0
            If (Expr.Substring(0, 1).Equals("Y") OrElse Expr.Substring(0, 1).Equals("S")) Then
                FirstYear_Tax = 1
            ElseIf Expr.Substring(0, 1).Equals("H") Then
                FirstYear_Tax = 2
            End If
            ' As above, only Y and H modes give a premium; it is doubled for half-yearly.
            If (Expr.Substring(0, 1).Equals("Y")) Then
                EndorPrm = Premium
                DibleAc = Math.Round(EndorPrm * FiserYear_Tax822)
            ElseIf (Expr.Substring(0, 1).Equals("H")) Then
                EndorPrm = Premium
                DibleAc = (Math.Round(EndorPrm * FiserYear_Tax822) * 2)
            End If
            bs = WkSA
            DibSum = bs
            ValidTax = TAX
            If Expr.Substring(0, 1).Equals("S") Then
                ValidTax = 0
            Else
                ' Tax is zeroed for mode S, a term under 10, or SA below ten times the annual
                ' premium.
                If Term < 10 Then
                    ValidTax = 0
                Else
                    If ((WkSA / DibleAc) < 10) Then
                        ValidTax = 0
                    End If
                End If
            End If
            Dim calprem As Double = 0
            ' The deduction base is limited to 100000, so larger premiums get the same deduction
            ' as 100000.
            calprem = If(DibleAc <= 100000, DibleAc, 100000)
            Policy = Math.Round(calprem * ValidTax / 100)
            Premium_Waiver = DibleAc - Policy
            DGV.Rows.Add(YearDOC, CInt(ValidAge), Math.Round(CInt(Fix(bs))), Math.Round(CInt(Fix(DibSum))), Math.Round(CInt(Fix(DibleAc))), Math.Round(CInt(Fix(Policy))), Math.Round(CInt(Fix(Premium_Waiver))), Math.Round(0), Math.Round(0), Math.Round(0))

        Loop
    End Sub
    '---------------------------------- Start GSF_MB826 --------------------------------    
    Public Shared Sub GSF_MB826(Plan As Integer, Age As Integer, Term As Integer, PPT As Integer, DOC As String, SO As Integer, SA As Integer, Premium As Double, DAB As Double, DABYesNo As String, TAX As Double, Bonus As Double, BonusChange As String, Mode As String, ByRef DGV As DataGridView, Loyal As Double, LoyalChange As String)

        ' Plan 826 adds a loyalty addition per thousand SA, shows yearly surrender amounts from a
        ' share of the premium, and closes with a maturity row of 65% of SA plus loyalty.
        Dim LoyaleBns As Double = 0
        Dim coun As Integer = 0
        Dim Expr As String = Nothing
        Dim ReservePrm As Integer
        Dim ValidAge As String = Nothing
        Dim YearDOC As Integer = 0
        Dim TotlvenSA As Double = 0
        Dim total_death As Double = 0
        Dim total_FabMoneyback As Double = 0
        Dim TotalSurrender As Double = 0
        Dim Certi4 As Double = 0
        Dim Certi3 As Double = 0
        Dim Certi2 As Double = 0
        Dim valCertificate_WaterMark5 As Double = 0
        Dim valCertificate_WaterMark As Double = 0
        Dim Certificate_WaterMark4 As Double = 0
        Dim valCertificate_WaterMark3 As Double = 0
        Dim valCertificate_WaterMark2 As Double = 0
        Dim LoyaltyAddition_Val As Double = 0
        Dim valMode As String = Nothing
        Dim valCertificate_WaterMark1 As Double = 0
        Dim TotPrem As Double = 0
        Dim valTax As Double = 0
        Dim Certificate_WaterMark As Double = 0
        Dim pre12 As Double = 0
        Dim val As Double = 0
        Dim valBasic_SA As Double = 0
        Dim Pre1 As Double = 0
        Dim val2 As Double = 0
        Dim val1 As Double = 0
        Dim val3 As Double = 0
        Dim valBasic_SA1 As Double = 0
        Dim LifeTaxPrem1 As Double = 0
        Dim cal1 As Double = 0
        Dim valBonPrmnw12 As Double
        Dim valPrm As Double

        Do While (coun < Term)
            Expr = "Y"
            coun = coun + 1
            ValidAge = Age + coun - 1
            YearDOC = CInt(DOC.Substring(6, 4)) + coun - 1
            valBasic_SA = SA
            val2 = 1

            ' Only an exact "Yes" uses the caller's Loyal rate; otherwise 70 per thousand applies,
            ' so SA 200000 gives 14000.
            If LoyalChange.Equals("Yes") Then
                LoyaltyAddition_Val = Loyal
            Else
                LoyaltyAddition_Val = 70
            End If
            LoyaleBns = Math.Round(valBasic_SA / 1000 * LoyaltyAddition_Val)

            valMode = Mode

            ReservePrm = 0
            valBonPrmnw12 = Premium
            valPrm = 0
            LifeTaxPrem1 = 0

            ' Surrender base by year: 0 in year 1, 75% of the premium in year 2, 90% after. In
            ' years 11 and 12 the base first loses 15% and 20% of SA, which val keeps for the last
            ' column.
            If coun = 1 Then
                LifeTaxPrem1 = 0
            Else
                If coun = 2 Then
                    LifeTaxPrem1 = Math.Round(valBonPrmnw12 * 0.75)
                Else
                    LifeTaxPrem1 = Math.Round(valBonPrmnw12 * 0.9)
                End If
            End If

            If coun = 11 Then
                val = Math.Round(valBasic_SA * 0.15)
                LifeTaxPrem1 = Math.Round((valBonPrmnw12 - val) * 0.9)
            Else
                If coun = 12 Then
                    val = Math.Round(valBasic_SA * 0.2)
                    LifeTaxPrem1 = Math.Round((valBonPrmnw12 - val) * 0.9)
                End If
            End If

            ' Surrender value takes 50%, 60%, 70% or 90% of the base by year band, rounded down to
            ' a multiple of 250. For premium 20000 in year 5: 18000*0.6 = 10800, shown as 10750.
            ' Years 1 and 2 show 0, and after year 12 the year-12 value remains.
            If coun >= 3 AndAlso coun <= 4 Then
                cal1 = Math.Round(LifeTaxPrem1 * 0.5)
                cal1 = cal1 - (cal1 Mod 250)
            End If

            If coun >= 5 AndAlso coun <= 7 Then
                cal1 = Math.Round(LifeTaxPrem1 * 0.6)
                cal1 = cal1 - (cal1 Mod 250)
            End If


            If coun >= 8 AndAlso coun <= 10 Then
                cal1 = Math.Round(LifeTaxPrem1 * 0.7)
                cal1 = cal1 - (cal1 Mod 250)
            End If

            If coun >= 11 AndAlso coun <= 12 Then
                cal1 = Math.Round(LifeTaxPrem1 * 0.9)
                cal1 = cal1 - (cal1 Mod 250)
            End If

            ' Death benefit is ten times the premium, plus the loyalty addition from year 7 on;
            ' TotlvenSA stays 0, so both death columns match.
            If coun < 7 Then
                valBasic_SA1 = val2

                Pre1 = valBonPrmnw12 * 10
                total_death = TotlvenSA + Pre1
            Else
                valBasic_SA1 = val2
                Pre1 = valBonPrmnw12 * 10 + LoyaleBns
                total_death = TotlvenSA + Pre1
            End If
            ' The premium columns carry an amount only in year 1, scaled by FirstYear_Tax; later
            ' years show 0.
            If (coun > 1) Then
                val3 = 0
                val1 = 0
                valTax = 0
                pre12 = 0
            Else
                val3 = 0
                val1 = Math.Round(valBonPrmnw12 * FirstYear_Tax)
                valTax = Math.Round(valBonPrmnw12 * FirstYear_Tax)

                pre12 = 0
            End If

            DGV.Rows.Add(YearDOC, CInt(ValidAge), Math.Round(CInt(Fix(Pre1))), Math.Round(CInt(Fix(total_death))), Math.Round(CInt(Fix(val1))), Math.Round(CInt(Fix(pre12))), Math.Round(CInt(Fix(valTax))), Math.Round(CInt(Fix(LifeTaxPrem1))), Math.Round(CInt(Fix(cal1))), Math.Round(CInt(Fix(val))))
        Loop

        ' One more row after the term shows the maturity: SA 200000 with loyalty 14000 gives
        ' 130000 + 14000 = 144000.
        ValidAge = CInt(ValidAge) + 1
        YearDOC = YearDOC + 1
        val = Math.Round(valBasic_SA * 0.65 + LoyaleBns)
        DGV.Rows.Add(YearDOC, CInt(ValidAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(val))))


    End Sub

End Class
