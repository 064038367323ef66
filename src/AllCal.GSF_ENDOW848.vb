' Builds a year-by-year illustration for one policy and adds it as rows to the supplied grid: one
' row for each policy year from 1 to Term, then one closing row. Optional term and
' critical-illness rider rates are fetched once before the loop and annualised by the first letter
' of Mode. Each pass of the loop works out that year's age and calendar year, FAB, death-benefit
' totals, tax-adjusted premium and rebate, two surrender figures and any survival payout. All of
' these are derived from SA and the policy year. The closing row reuses the last loop values of
' YourAge1, YourDOB, InSA and FAB, so it must follow the loop.
Partial Public Class AllCal


    ''' <summary>
    ''' Mode must be non-empty and DOC at least ten characters long, because both are cut with
    ''' Substring. DGV must already have ten columns, in the order the rows are added below. The
    ''' flag strings are compared case-sensitively: CIRYes and TRYes against "YES", the others
    ''' against "Yes" or "No".
    ''' </summary>
    Public Shared Sub GSF_ENDOW848(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView, ByVal Loyal As Double, ByVal LoyalChange As String)
        Dim CIRArr() As Double = New Double() {0, 0, 0, 0, 0}
        Dim TermArr() As Double = New Double() {0, 0, 0, 0, 0}
        Dim CIRYly As Double, CIRHly As Double, CIRQly As Double, CIRMly As Double
        Dim TermRiderSA As Double, TermYly As Double, TermHly As Double, TermQly As Double, TermMly As Double
        Dim ModePrmY As Double, ModePrmH As Double, ModePrmQ As Double, ModePrmM As Double
        Dim IsFAB As String, EOY As Integer, YourAge1 As String, YourDOB As Integer
        Dim InSA As Double, Anper As Double, IntRate As Double, BonusAmt As Double
        Dim Fab48 As Double, FIP As Double, DB As Double
        Dim BonusRate As Double, DBinst As Double, RiderDB As Double, PptAnn As Double, AnnlMode As Double
        Dim RiderPrm As Double, DABInst As Double, DABBen As Double
        Dim ModePremium As Double, ModeMulti As Double, InstPremium As Double, TotTiPrm As Double
        Dim PPAnnlInsPrm As Double, TotAnPrmTax As Double, TotDB As Double
        Dim CumPrmtill As Double, Maturity As Double, SV As Double, FAB As Double
        Dim TotRateModal As Double, TotSurrDval As Double, TotCIRPrm As Double, TotSevBen As Double
        Dim DepTotPPT As Double, PPL As Double, TotAddDep As Double, TotBon As Double
        Dim STax As Double, TaxBase As Double, STaxReund As Double, SaccAmt As Double
        Dim BenPayout As Integer, IBen As Double
        Dim freqq As Integer
        Dim bonus_17p5_Lakh__818 As Double
        ' Element 0 of the critical-illness array is not used. Elements 1 to 4 are taken as
        ' yearly, half-yearly, quarterly and monthly rates, and all of them stay 0 when the rider
        ' is not chosen.
        If CIRYes = "YES" Then
            CIRArr = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            CIRYly = CIRArr(1)
            CIRHly = CIRArr(2)
            CIRQly = CIRArr(3)
            CIRMly = CIRArr(4)
        End If
        If TRYes = "YES" Then
            ' For the term rider, element 0 is also kept, as the rider sum assured that is later
            ' added to the death-benefit columns.
            TermArr = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            TermRiderSA = TermArr(0)
            TermYly = TermArr(1)
            TermHly = TermArr(2)
            TermQly = TermArr(3)
            TermMly = TermArr(4)
        End If
        ' These give the combined rider rate for each mode; the loop uses only the one that
        ' matches Mode.
        ModePrmY = TermYly + CIRYly
        ModePrmH = TermHly + CIRHly
        ModePrmQ = TermQly + CIRQly
        ModePrmM = TermMly + CIRMly
        RiderPrm = 0
        ' PPL is 200 per thousand of SA unless LoyalChange is exactly "Yes", in which case Loyal
        ' replaces it.
        DepTotPPT = 200
        PPL = 200
        If LoyalChange.Equals("Yes") Then
            PPL = Loyal
        End If
        ' EOY starts at 0, so the loop runs once for each policy year from 1 to Term; a Term of 0
        ' or less adds no yearly rows.
        Do While EOY < Term
            IsFAB = "Y"
            EOY = EOY + 1
            ' An entry age of 30 gives 30 in year 1 and 34 in year 5; the year parsed from
            ' characters 7 to 10 of DOC is advanced in the same way.
            YourAge1 = System.Convert.ToString(Age + EOY - 1)
            YourDOB = System.Convert.ToInt32(DOC.Substring(6, 4)) + EOY - 1

            InSA = SA
            Anper = 1
            IntRate = m.Bonus2013(PPT, Plan)
            If BonusChange.Equals("Yes") Then
                IntRate = Bonus
            End If
            If EOY > PPT Then
                BonusAmt = System.Math.Round(IntRate * InSA * EOY / 1000)
            Else
                BonusAmt = System.Math.Round(IntRate * InSA * EOY / 1000)
            End If

            If EOY >= 15 Then
                Fab48 = m.Fab2007(CInt(Fix(InSA)), EOY)
            Else
                FIP = 0
            End If

            If IsFAB.Equals("N") Then
                Fab48 = 0
            End If
            FIP = Fab48
            DB = System.Math.Round(InSA * Fab48 / 1000)

            BonusRate = 0
            DBinst = 0
            RiderDB = TermRiderSA
            AnnlMode = PptAnn

            freqq = 0
            ' Only the first letter of Mode counts, and Y and S are both treated as annual. Modal
            ' rider rates are annualised: a quarterly rate of 500 gives 2000.
            If (Mode.Substring(0, 1).Equals("Y")) OrElse (Mode.Substring(0, 1).Equals("S")) Then
                freqq = 1
                RiderPrm = ModePrmY
            ElseIf (Mode.Substring(0, 1).Equals("H")) Then
                freqq = 2
                RiderPrm = ModePrmH * 2
            ElseIf (Mode.Substring(0, 1).Equals("Q")) Then
                freqq = 4
                RiderPrm = ModePrmQ * 4
            ElseIf (Mode.Substring(0, 1).Equals("M")) Then
                freqq = 12
                RiderPrm = ModePrmM * 12
            ElseIf (Mode.Substring(0, 1).Equals("E")) Then
                freqq = 12
                RiderPrm = ModePrmM * 12
            End If

            DABInst = DABBen / 1000 / freqq

            ' DABBen carries the DAB amount only while the attained age is 70 or below.
            If System.Convert.ToInt32(YourAge1) <= 70 Then
                DABBen = DAB
            Else
                DABBen = 0
            End If
            ModePremium = Premium
            ModeMulti = 0
            InstPremium = Premium
            TotTiPrm = 0
            ' Above age 75 ModeMulti stays 0, so the premium rebuilt further down becomes 0 in
            ' those years.
            If System.Convert.ToInt32(YourAge1) > 75 Then
                InstPremium = InstPremium - DABInst
                PPAnnlInsPrm = System.Math.Round(InstPremium * freqq)
                TotTiPrm = InstPremium
            Else
                ' Each mode sets ModeMulti to its number of instalments per year and divides the
                ' yearly DAB charge and TotDB by it. Multiplying back by ModeMulti later gives an
                ' annual figure.
                If (Mode.Substring(0, 1).Equals("Y")) Then
                    PPAnnlInsPrm = InstPremium
                    TotAnPrmTax = System.Math.Round(DAB * 0.0005)
                    TotAnPrmTax = TotAnPrmTax * 1
                    TotDB = System.Math.Round(X.AD_DB_SA_845 * X.AD_DB_845)
                    TotTiPrm = Premium
                    ModeMulti = 1

                ElseIf (Mode.Substring(0, 1).Equals("H")) Then
                    PPAnnlInsPrm = InstPremium * 2
                    TotAnPrmTax = System.Math.Round((DAB * 0.0005) / 2)
                    TotDB = System.Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 2)
                    TotTiPrm = Premium * 2
                    ModeMulti = 2
                ElseIf (Mode.Substring(0, 1).Equals("Q")) Then
                    PPAnnlInsPrm = InstPremium * 4
                    TotAnPrmTax = System.Math.Round((DAB * 0.0005) / 4)
                    TotDB = System.Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 4)
                    TotTiPrm = Premium * 4
                    ModeMulti = 4
                ElseIf (Mode.Substring(0, 1).Equals("M")) Then
                    PPAnnlInsPrm = InstPremium * 12
                    TotAnPrmTax = System.Math.Round((DAB * 0.0005) / 12)
                    TotDB = System.Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 12)
                    TotTiPrm = Premium * 12
                    ModeMulti = 12
                ElseIf (Mode.Substring(0, 1).Equals("E")) Then
                    PPAnnlInsPrm = InstPremium * 12
                    TotAnPrmTax = System.Math.Round((DAB * 0.0005) / 12)
                    TotDB = System.Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 12)
                    TotTiPrm = Premium * 12
                    ModeMulti = 12
                End If
            End If

            ' The three lookups are used as percentages. The first surrender figure is (annual
            ' premium × EOY) × CumPrmtill% plus FAB × Maturity%.
            CumPrmtill = GSVofPrms847(EOY, Term)
            Maturity = GSVofSpecial847(EOY, Term)
            SV = GSVofSSV847(EOY, Term)
            ' FAB accrues 50 per thousand of SA for each of the first five years and 55 per
            ' thousand after that. For SA 100000 it is 15000 at EOY 3 and 25000 + 11000 = 36000 at
            ' EOY 7.
            If EOY <= 5 Then
                FAB = InSA / 1000 * 50 * EOY
            Else
                FAB = InSA / 1000 * 50 * 5 + ((InSA / 1000 * 55) * (EOY - 5))
            End If
            TotRateModal = System.Math.Round((PPAnnlInsPrm * EOY) * CumPrmtill / 100)
            TotSurrDval = System.Math.Round(FAB * Maturity / 100)

            TotCIRPrm = TotRateModal + TotSurrDval

            If EOY < 4 Then
                TotCIRPrm = 0
            End If
            ' The second surrender figure is 90% of the first, rounded down to a multiple of 250:
            ' 0.9 × 12345 = 11110.5 becomes 11000. Both figures are 0 in years 1 to 3.
            TotSevBen = TotCIRPrm * 0.9
            TotSevBen = TotSevBen - TotSevBen Mod 250

            If EOY <= 3 Then
                TotCIRPrm = 0
                TotSevBen = 0
            End If
            ' The PPL amount counts only from year 5 on: SA 100000 at the default PPL of 200 gives
            ' 20000.
            If EOY <= 4 Then
                DepTotPPT = 0
            Else
                DepTotPPT = System.Math.Round(InSA / 1000 * PPL)
            End If
            ' The total is 125% of SA plus the PPL amount, the term rider SA and FAB. TotBon adds
            ' DABBen on top, except while the age is under 18.
            TotAddDep = (InSA * 1.25) + DepTotPPT + RiderDB + FAB
            TotBon = DABBen + TotAddDep
            If System.Convert.ToInt32(YourAge1) < 18 Then
                TotBon = TotAddDep
            End If
            If DABYesNo.Equals("No") Then
                TotAnPrmTax = 0
            End If
            ' The premium is rebuilt as the base premium plus the DAB charge, RiderPrm and TotDB.
            ' It is then scaled by the first-year tax factor in year 1 and by the later-year
            ' factor afterwards, and multiplied by ModeMulti.
            PPAnnlInsPrm = ModePremium + TotAnPrmTax + RiderPrm + TotDB
            If EOY > 1 Then
                If PPAnnlInsPrm > 0 Then
                    PPAnnlInsPrm = System.Math.Round(PPAnnlInsPrm * Common.RestYear_Tax) * ModeMulti
                End If
            Else
                If PPAnnlInsPrm > 0 Then
                    PPAnnlInsPrm = System.Math.Round(PPAnnlInsPrm * Common.FirstYear_Tax) * ModeMulti
                End If
            End If
            STax = TAX
            TaxBase = 0
            BenPayout = 0
            IBen = 0
            ' Survival payouts depend on Term. Term 20 pays 45% of SA at EOY 17 and 19, Term 18
            ' pays 40% at 15 and 17, Term 16 pays 35% at 13 and 15, and Term 14 pays 30% at 11 and
            ' 13. Any other Term pays nothing.
            If Term = 20 Then
                If EOY = 17 Or EOY = 19 Then
                    BenPayout = CInt(System.Math.Round(InSA * 45 / 100))
                End If
            End If

            If Term = 18 Then
                If EOY = 15 Or EOY = 17 Then
                    BenPayout = CInt(System.Math.Round(InSA * 40 / 100))
                End If
            End If

            If Term = 16 Then
                If EOY = 13 Or EOY = 15 Then
                    BenPayout = CInt(System.Math.Round(InSA * 35 / 100))
                End If
            End If

            If Term = 14 Then
                If EOY = 11 Or EOY = 13 Then
                    BenPayout = CInt(System.Math.Round(InSA * 30 / 100))
                End If
            End If
            ' IBen is deducted from both surrender figures. BenPayout is non-zero only in payout
            ' years, so IBen is one payout in the first payout year, 0 in the year between, and
            ' two payouts in the second. For SA 100000 and Term 20 that is 45000 at EOY 17 and
            ' 90000 at EOY 19.
            If Term = 20 Then
                If EOY >= 17 Then
                    IBen = BenPayout
                End If
                If EOY >= 19 Then
                    IBen = BenPayout * 2
                End If
            End If

            If Term = 18 Then
                If EOY >= 15 Then
                    IBen = BenPayout
                End If
                If EOY >= 17 Then
                    IBen = BenPayout * 2
                End If
            End If

            If Term = 16 Then
                If EOY >= 13 Then
                    IBen = BenPayout
                End If
                If EOY >= 15 Then
                    IBen = BenPayout * 2
                End If
            End If

            If Term = 14 Then
                If EOY >= 11 Then
                    IBen = BenPayout
                End If
                If EOY >= 13 Then
                    IBen = BenPayout * 2
                End If
            End If
            TotCIRPrm = TotCIRPrm - IBen
            TotSevBen = TotSevBen - IBen
            ' No premium is shown for years after PPT.
            If EOY > PPT Then
                PPAnnlInsPrm = 0
            End If
            TotAddDep = TotAddDep + RiderDB
            TotBon = TotBon + RiderDB
            ' The tax base is capped at 100000. A premium of 120000 with TAX 30 gives a rebate of
            ' 30000 and a net amount of 90000.
            TaxBase = If(PPAnnlInsPrm <= 100000, PPAnnlInsPrm, 100000)

            STaxReund = System.Math.Round(TaxBase * STax / 100)
            SaccAmt = PPAnnlInsPrm - STaxReund
            ' Each amount is truncated toward zero and converted to Integer before display, so a
            ' value outside the Integer range raises an OverflowException.
            DGV.Rows.Add(YourDOB, _
                         System.Convert.ToInt32(YourAge1), _
                         System.Math.Round(CDec(CInt(Fix(TotAddDep)))), _
                         System.Math.Round(CDec(CInt(Fix(TotBon)))), _
                         System.Math.Round(CDec(CInt(Fix(PPAnnlInsPrm)))), _
                         System.Math.Round(CDec(CInt(Fix(STaxReund)))), _
                         System.Math.Round(CDec(CInt(Fix(SaccAmt)))), _
                         System.Math.Round(CDec(CInt(Fix(TotCIRPrm)))), _
                         System.Math.Round(CDec(CInt(Fix(TotSevBen)))), _
                         System.Math.Round(CDec(BenPayout)))
        Loop
        ' The closing row falls one year after the last policy year. Its PPL amount is recomputed
        ' from InSA before InSA is reduced below.
        YourAge1 = System.Convert.ToString((System.Convert.ToInt32(YourAge1) + 1))
        YourDOB = YourDOB + 1
        DepTotPPT = System.Math.Round(InSA / 1000 * PPL)
        ' For the four supported terms, FAB is taken over the whole term from the full SA, and
        ' InSA is then cut to the remaining share. For Term 20 and SA 100000, FAB is 25000 + 82500
        ' = 107500 and InSA becomes 10000, so with a PPL amount of 20000 the closing total is
        ' 137500. For any other Term, InSA stays at SA and FAB keeps its value from the last loop
        ' year.
        If (Term = 20) Then
            FAB = InSA / 1000 * 50 * 5 + InSA / 1000 * 55 * 15
            InSA = System.Math.Round(InSA * 10 / 100)
        End If
        If (Term = 18) Then
            FAB = InSA / 1000 * 50 * 5 + InSA / 1000 * 55 * 13
            InSA = System.Math.Round(InSA * 20 / 100)
        End If
        If (Term = 16) Then
            FAB = InSA / 1000 * 50 * 5 + InSA / 1000 * 55 * 11
            InSA = System.Math.Round(InSA * 30 / 100)
        End If
        If Term = 14 Then
            FAB = InSA / 1000 * 50 * 5 + InSA / 1000 * 55 * 9
            InSA = System.Math.Round(InSA * 40 / 100)
        End If

        ' The closing row shows zeros in every amount column except the last, which holds this
        ' total.
        bonus_17p5_Lakh__818 = InSA + DepTotPPT + FAB
        DGV.Rows.Add(YourDOB, _
         System.Convert.ToInt32(YourAge1), _
         System.Math.Round(0D), _
         System.Math.Round(0D), _
         System.Math.Round(0D), _
         System.Math.Round(0D), _
         System.Math.Round(0D), _
         System.Math.Round(0D), _
         System.Math.Round(0D), _
         System.Math.Round(CDec(CInt(Fix(bonus_17p5_Lakh__818)))))
    End Sub


End Class
