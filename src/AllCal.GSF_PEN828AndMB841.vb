' Two shared routines fill a caller-supplied DataGridView with one projection row per year, and
' each row has ten values. GSF_PEN828 writes rows from the entry age through age 100: a one-off
' purchase amount in the first year, growth and bonus amounts by year, and an annualised payment
' picked by the mode letter. GSF_MB841 loops over the term. It combines rider premiums from
' Common, per-instalment DAB loading, a surrender percentage from GSVofPrmsPlan841, fixed-year
' payouts and a capped tax deduction. It then adds post-term rows, either through PensionFlow2 or
' as flat payout rows. Both routines take the starting calendar year from characters 7 to 10 of
' DOC.
Imports System.Data.SQLite

Partial Public Class AllCal
    Public Shared Sub GSF_PEN828(DOC As String, Age As Integer, Purchage As Integer, Yly As Integer, Hly As Integer, Qly As Integer, Mly As Integer, PenMode As String, ByRef DGV As DataGridView)
        ' The loop runs Yrs from 1 to 101 - Age, so the rows cover the ages Age through 100. For
        ' example, Age 60 gives 41 rows. An Age of 101 or more gives no rows.
        Dim AgeInc As Integer = 101 - Age : Dim Yrs As Integer : Dim Timer As String = Nothing : Dim AllRate As Double : Dim UnRate As Double
        Dim SumPurchage As Double : Dim PrmSum As Double = Purchage : Dim YY As Integer = 0 : Dim Units As Double
        Dim GrowIns As Double : Dim BonusIns As Double : Dim SumPayout As Double
        Dim YearMode As Double
        Do While Yrs < AgeInc
            ' Timer holds the age for this row as text. YY adds the elapsed years to the four
            ' characters at index 6 of DOC, and CInt throws if those characters are not numeric or
            ' DOC is shorter than 10.
            Yrs = Yrs + 1 : Timer = CStr(Age + Yrs - 1) : YY = CInt(DOC.Substring(6, 4)) + Yrs - 1 : SumPurchage = 1.0
            ' Only the first year carries the purchase amount; every later year reports zero in
            ' these three columns.
            If Yrs > 1 Then
                PrmSum = 0 : AllRate = 0 : UnRate = 0 : SumPurchage = 0
            Else
                AllRate = Math.Round(PrmSum) : UnRate = CDbl(Math.Round(0D)) : SumPurchage = AllRate - UnRate
            End If

            ' Growth is 98% of the purchase amount, and bonus starts at 75% from year 4. After
            ' year 14 both equal the full amount, and year 1 zeroes both. For example, Purchage
            ' 100000 gives 98000/0 in year 2, 98000/75000 in year 5 and 100000/100000 in year 15.
            If Yrs < 4 Then
                GrowIns = Math.Round(Purchage * 0.98) : BonusIns = 0
            Else
                GrowIns = Math.Round(Purchage * 0.98) : BonusIns = Math.Round(Purchage * 0.75)
            End If

            If Yrs > 14 Then
                GrowIns = Purchage : BonusIns = Math.Round(Purchage)
            End If

            If Yrs = 1 Then
                GrowIns = CDbl(Math.Round(0D)) : BonusIns = 0
            End If
            SumPayout = Purchage
            Units = SumPayout

            ' Only the first letter of PenMode matters, and it annualises the matching instalment
            ' amount. For example, "Q" with Qly 2500 gives 10000. An unmatched letter keeps the
            ' previous year's value, which starts at 0.
            If Mid(PenMode, 1, 1) = "Y" Then YearMode = Yly * 1
            If Mid(PenMode, 1, 1) = "H" Then YearMode = Hly * 2
            If Mid(PenMode, 1, 1) = "Q" Then YearMode = Qly * 4
            If Mid(PenMode, 1, 1) = "M" Then YearMode = Mly * 12


            ' In a single-line If, every colon-separated statement is conditional, so year 1
            ' zeroes all three values.
            If Yrs <= 1 Then GrowIns = 0 : BonusIns = 0 : YearMode = 0

            ' Each value is truncated by Fix and then converted with CInt, which throws on values
            ' outside the Int32 range. The column order must match the grid's ten columns.
            DGV.Rows.Add(YY, Convert.ToInt32(Timer), Math.Round(CInt(Fix(Units))), Math.Round(CInt(Fix(SumPayout))), Math.Round(CInt(Fix(AllRate))), Math.Round(CInt(Fix(UnRate))), Math.Round(CInt(Fix(SumPurchage))), Math.Round(CInt(Fix(GrowIns))), Math.Round(CInt(Fix(BonusIns))), Math.Round(CInt(Fix(YearMode))))

        Loop


    End Sub
    Public Shared Sub GSF_MB841(Plan As Integer, Age As Integer, Term As Integer, PPT As Integer, DOC As String, SO As Integer, SA As Integer, Premium As Double, DAB As Double, DABYesNo As String, TAX As Double, Loyal As Double, LoyalChange As String, Mode As String, TRYes As String, CIRYes As String, ByRef DGV As DataGridView)
        Dim InsureSumBen As Double : Dim Inflation As Double = 0 : Dim AB_Rate As Double = 0 : Dim SumYear As Double : Dim Annual_Pre As Double = 0
        Dim Year As Integer = 0 : Dim Timer As String = Nothing : Dim YY As Integer = 0 : Dim InsPremium As Double : Dim TRIns As String = Nothing
        Dim SumTR_Pre As Double : Dim Prem As Double : Dim SumPrem As Double : Dim TRSumPrem As Double : Dim TRPrem As Double
        Dim ModeRate As String = Nothing : Dim YearMode As Integer : Dim SumTotPrem As Double = 0 : Dim AccTotalPremium As Double = 0 : Dim AccTrendAB As Double = 0
        Dim CancerMortality As Double = 0 : Dim TerminalBonus As Double : Dim PaidUp As Double : Dim WholeBasic As Double : Dim TRBasicCost As Double : Dim TR_Rate As Double
        Dim Total As Integer : Dim TRFundValue As Double : Dim SumPension As Double = 0 : Dim Priming As Double = 0 : Dim SumofPremium As Double
        Dim PensionPrem As Double : Dim TR_Cal As Double : Dim Basic As Double : Dim BasicCost As Double : Dim Rate As Double
        Dim Basic_PaidUp As Double : Dim HR_Rider As Double : Dim pkr As Double : Dim haz As Double
        Dim upos As Double : Dim aoop As Double : Dim btdp As Double : Dim tfpf As Double : Dim tbz As Double = 0 : Dim yydp As Double
        Dim vgp As Double : Dim pua As Double : Dim kkl As Double : Dim uht As Double : Dim pf As Double
        Dim PrimePrem As Double : Dim FirstYear As Integer : Dim FirY As Integer
        Dim TR_Rider As Double() : Dim CIR_Rider As Double() : Dim BasicLoad As Double
        ' BasicLoad is the per-unit DAB loading rate. For example, DAB 1000000 on a 16- or 20-year
        ' term paid yearly gives a loading of 1400.
        If Term = 24 Then BasicLoad = 0.00135 Else BasicLoad = 0.0014

        ' The rider arrays default to five zeros, so an unselected rider contributes nothing to
        ' the sums below. Only the exact text "YES" selects a rider.
        CIR_Rider = {0, 0, 0, 0, 0}
        TR_Cal = 0 : Basic = 0 : BasicCost = 0 : Rate = 0
        If CIRYes = "YES" Then CIR_Rider = Common.CIRPremium(Plan, Term, PPT, Age, SA) : TR_Cal = CIR_Rider(1) : Basic = CIR_Rider(2) : BasicCost = CIR_Rider(3) : Rate = CIR_Rider(4)
        TR_Rider = {0, 0, 0, 0, 0} : TerminalBonus = 0 : PaidUp = 0 : TRBasicCost = 0 : TR_Rate = 0
        If TRYes = "YES" Then TR_Rider = Common.TermRiderPremium(Plan, Term, PPT, Age, SA) : CancerMortality = TR_Rider(0) : TerminalBonus = TR_Rider(1) : PaidUp = TR_Rider(2) : TRBasicCost = TR_Rider(3) : TR_Rate = TR_Rider(4)
        ' The sums combine both riders per payment mode. Element 1 is used for yearly, 2 for
        ' half-yearly, 3 for quarterly and 4 for monthly, as the mode block below shows. Element 0
        ' of the term rider feeds the paid-up column.
        SumTR_Pre = TerminalBonus + TR_Cal : SumPrem = PaidUp + Basic : TRSumPrem = TRBasicCost + BasicCost : TRPrem = TR_Rate + Rate
        PrimePrem = 0 : WholeBasic = 0
        Do While Year < Term
            ' The premium factor is 1.05 for years 1 to 5 and 1.11 afterwards.
            TRIns = "Y" : Year = Year + 1 : Timer = CStr(Age + Year - 1) : YY = CInt(DOC.Substring(6, 4)) + Year - 1 : InsPremium = SA : Prem = 1.05
            If Year > 5 Then Prem = 1.11
            If Year >= 15 Then Inflation = m.FabMoneyBack(CInt(Fix(InsPremium)), Year) Else Inflation = 0
            If TRIns.Equals("N") Then Inflation = 0

            AB_Rate = Inflation : InsureSumBen = Math.Round(InsPremium * Inflation / 1000) : pkr = 0 : haz = 0
            pkr = 0 : haz = 0 : Basic_PaidUp = CancerMortality : SumYear = Annual_Pre

            ' YearMode is the number of instalments per year, and PrimePrem is the annualised
            ' rider premium. "S" is handled like yearly, and "E" like monthly.
            ModeRate = Mode : YearMode = 0
            If ModeRate.Substring(0, 1).Equals("Y") OrElse ModeRate.Substring(0, 1).Equals("S") Then YearMode = 1 : PrimePrem = SumTR_Pre
            If ModeRate.Substring(0, 1).Equals("H") Then YearMode = 2 : PrimePrem = SumPrem * 2
            If ModeRate.Substring(0, 1).Equals("Q") Then YearMode = 4 : PrimePrem = TRSumPrem * 4
            If ModeRate.Substring(0, 1).Equals("M") Then YearMode = 12 : PrimePrem = TRPrem * 12
            If ModeRate.Substring(0, 1).Equals("E") Then YearMode = 12 : PrimePrem = TRPrem * 12

            HR_Rider = AccTrendAB / 1000 / YearMode

            ' The DAB amount is included only while the age is 70 or below.
            If CInt(Timer) <= 70 Then AccTrendAB = DAB Else AccTrendAB = 0

            tfpf = Premium : upos = 0
            SumTotPrem = Premium : yydp = 0
            ' Above age 75, upos stays 0, so btdp and the surrender value computed below are zero.
            ' Otherwise tbz spreads the DAB loading over the instalments. For example, DAB 600000
            ' monthly on term 20 gives Round(70) = 70 per instalment with upos 12.
            If CInt(Timer) > 75 Then
                SumTotPrem = SumTotPrem - HR_Rider
                AccTotalPremium = Math.Round(SumTotPrem * YearMode)
            ElseIf ModeRate.Substring(0, 1).Equals("Y") Then
                AccTotalPremium = SumTotPrem
                tbz = Math.Round(DAB * BasicLoad) : tbz = tbz * 1 : yydp = Premium : upos = 1
            ElseIf ModeRate.Substring(0, 1).Equals("H") Then
                AccTotalPremium = SumTotPrem * 2
                tbz = Math.Round(DAB * BasicLoad / 2) : yydp = Premium * 2 : upos = 2
            ElseIf ModeRate.Substring(0, 1).Equals("Q") Then
                AccTotalPremium = SumTotPrem * 4
                tbz = Math.Round(DAB * BasicLoad / 4) : yydp = Premium * 4 : upos = 4
            ElseIf ModeRate.Substring(0, 1).Equals("M") Then
                AccTotalPremium = SumTotPrem * 12
                tbz = Math.Round(DAB * BasicLoad / 12) : yydp = Premium * 12 : upos = 12
            ElseIf ModeRate.Substring(0, 1).Equals("E") Then
                AccTotalPremium = SumTotPrem * 12
                tbz = Math.Round(DAB * BasicLoad / 12) : yydp = Premium * 12 : upos = 12
            End If

            ' btdp is the loaded yearly premium times the years paid, and vgp takes the GSV
            ' percentage of it. For example, (2000 + 70 + 0) × 12 × 5 = 124200, and at 30% vgp is
            ' 37260.
            aoop = CDbl(GSVofPrmsPlan841(Year, Term))
            btdp = (tfpf + tbz + PrimePrem) * upos * Year
            vgp = aoop * btdp / 100

            ' WholeBasic accumulates the payouts made so far and holds its value between payout
            ' years. For example, SA 1000000 on term 20 gives 300000 in years 9 through 12.
            If Term = 16 Then
                If Year = 5 Then WholeBasic = Math.Round(InsPremium * 0.15)
                If Year = 9 Then WholeBasic = Math.Round(InsPremium * 0.15) * 2
                If Year = 13 Then WholeBasic = Math.Round(InsPremium * 0.15) * 3
            End If
            If Term = 20 Then
                If Year = 5 Then WholeBasic = Math.Round(InsPremium * 0.15)
                If Year = 9 Then WholeBasic = Math.Round(InsPremium * 0.15) * 2
                If Year = 13 Then WholeBasic = Math.Round(InsPremium * 0.15) * 3
                If Year = 17 Then WholeBasic = Math.Round(InsPremium * 0.15) * 4
            End If
            If Term = 24 Then
                If Year = 5 Then WholeBasic = Math.Round(InsPremium * 0.12)
                If Year = 9 Then WholeBasic = Math.Round(InsPremium * 0.12) * 2
                If Year = 13 Then WholeBasic = Math.Round(InsPremium * 0.12) * 3
                If Year = 17 Then WholeBasic = Math.Round(InsPremium * 0.12) * 4
                If Year = 21 Then WholeBasic = Math.Round(InsPremium * 0.12) * 5
            End If

            ' kkl is the surrender value minus the payouts already made. pua takes 90% of it and
            ' rounds down to a multiple of 250: 37260 becomes 33534, and subtracting 34 gives
            ' 33500.
            kkl = Math.Round(vgp - WholeBasic)
            pua = kkl * 0.9
            pua = pua - (pua Mod 250)

            ' No surrender figures are shown for the first three years.
            If Year < 4 Then kkl = 0 : pua = 0
            ' Unlike WholeBasic, PensionPrem is non-zero only in the payout year itself. For any
            ' other term it is never set here and stays 0.
            If Term = 16 Then
                Select Case Year
                    Case 5, 9, 13
                        PensionPrem = Math.Round(InsPremium * 0.15)
                    Case Else
                        PensionPrem = 0
                End Select
            End If
            If Term = 20 Then
                Select Case Year
                    Case 5, 9, 13, 17
                        PensionPrem = Math.Round(InsPremium * 0.15)
                    Case Else
                        PensionPrem = 0
                End Select
            End If
            If Term = 24 Then
                Select Case Year
                    Case 5, 9, 13, 17, 21
                        PensionPrem = Math.Round(InsPremium * 0.12)
                    Case Else
                        PensionPrem = 0
                End Select
            End If

            ' uht is SA times the premium factor plus the term rider's element 0. For example, SA
            ' 1000000 in year 6 with no rider gives 1110000.
            uht = InsPremium * Prem + Basic_PaidUp

            TRFundValue = AccTrendAB + uht
            pf = TAX
            ' The tax rate is zeroed for mode "S", for terms under 10, or when SA is less than ten
            ' times the annual premium from the mode block. For example, 1000000 / 120000 ≈ 8.3
            ' gives 0.
            If ModeRate.Substring(0, 1).Equals("S") Then pf = 0 Else If Term < 10 Then pf = 0 Else If InsPremium / AccTotalPremium < 10 Then pf = 0
            SumofPremium = 0

            ' Only the exact text "No" drops the DAB loading.
            If DABYesNo.Equals("No") Then tbz = 0

            tfpf = tfpf + tbz + PrimePrem
            AccTotalPremium = tfpf + tbz + PrimePrem
            ' Positive totals are recomputed from tfpf using separate first-year and later-year
            ' tax factors, then multiplied by the instalment count.
            If Year > 1 Then
                If AccTotalPremium > 0 Then AccTotalPremium = Math.Round(tfpf * Common.RestYear_Tax) * upos
            Else
                If AccTotalPremium > 0 Then AccTotalPremium = Math.Round(tfpf * Common.FirstYear_Tax) * upos
            End If
            ' Premium payment stops after year 10, 12 or 15 for terms 16, 20 or 24, so later rows
            ' show no premium or deduction.
            If Term = 16 Then
                If Year > 10 Then AccTotalPremium = 0 : SumPension = 0 : Priming = 0
            End If
            If Term = 20 Then
                If Year > 12 Then AccTotalPremium = 0 : SumPension = 0 : Priming = 0
            End If
            If Term = 24 Then
                If Year > 15 Then AccTotalPremium = 0 : SumPension = 0 : Priming = 0
            End If
            ' The deduction is pf percent of the premium capped at 100000. For example, a premium
            ' of 150000 at pf 20 gives Priming 20000 and SumPension 130000.
            If AccTotalPremium <= 100000 Then SumofPremium = AccTotalPremium Else SumofPremium = 100000
            Priming = Math.Round(SumofPremium * pf / 100) : SumPension = AccTotalPremium - Priming

            DGV.Rows.Add(YY, Convert.ToInt32(Timer), Math.Round(CInt(Fix(uht))), Math.Round(CInt(Fix(TRFundValue))), Math.Round(CInt(Fix(AccTotalPremium))), Math.Round(CInt(Fix(Priming))), Math.Round(CInt(Fix(SumPension))), Math.Round(CInt(Fix(kkl))), Math.Round(CInt(Fix(pua))), Math.Round(CInt(Fix(PensionPrem))))
        Loop

        ' The post-term rows start one year after the last loop row, continuing from its Timer and
        ' YY.
        If X.ConvertToPension.Equals("YES") Then
            Timer = CStr(CInt(Timer) + 1) : YY = YY + 1
            ' pkr is the per-thousand rate for the term, which LoyalChange "Yes" replaces with
            ' Loyal. For example, SA 1000000 on term 20 gives haz 200000 and PensionPrem 200000 +
            ' 400000 = 600000.
            If Term = 16 Then pkr = 150
            If Term = 20 Then pkr = 200
            If Term = 24 Then pkr = 230
            If LoyalChange.Equals("Yes") Then pkr = Loyal
            haz = Math.Round(InsPremium / 1000 * pkr)
            If Term = 16 Then PensionPrem = haz + InsPremium * 0.55
            If Term = 20 Or Term = 24 Then PensionPrem = haz + InsPremium * 0.4
            ' FirY is the PensionRet818 percentage of PensionPrem. The remainder, divided by
            ' FirstYear_Tax189, is passed to PensionFlow2 along with Timer, YY and pensionNo, so
            ' that PensionFlow2 can add further rows.
            FirstYear = 0 : FirY = CInt(Math.Round(PensionPrem * Common.PensionRet818 / 100))
            FirstYear = CInt(Math.Round((PensionPrem - FirY) / Common.FirstYear_Tax189))
            DGV.Rows.Add(YY, Convert.ToInt32(Timer), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(Fix(FirY)))
            PensionFlow2(FirstYear, Timer, YY, Common.pensionNo, DGV)
        Else
            Timer = CStr(CInt(Timer) + 1) : YY = YY + 1
            If Term = 16 Then pkr = 150
            If Term = 20 Then pkr = 200
            If Term = 24 Then pkr = 230
            If LoyalChange.Equals("Yes") Then pkr = Loyal
            haz = Math.Round(InsPremium / 1000 * pkr)
            If Term = 16 Then PensionPrem = haz + InsPremium * 0.55
            If Term = 20 Or Term = 24 Then PensionPrem = haz + InsPremium * 0.4
            ' Each payout row shows half of SA. The first row also carries PensionPrem in the last
            ' column.
            Total = CInt(InsPremium * 0.5)

            DGV.Rows.Add(YY, Convert.ToInt32(Timer), Math.Round(Total), Math.Round(Total), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(CInt(Fix(PensionPrem))))
            ' Together with the row above, this writes CInt(Term / 2) rows, for example 10 for
            ' term 20. CInt rounds halves to even, so an odd term such as 17 gives 8.
            For kk As Integer = 2 To CInt(Term / 2)
                Timer = CStr(CInt(Timer) + 1) : YY = YY + 1
                DGV.Rows.Add(YY, Convert.ToInt32(Timer), Math.Round(Fix(Total)), Math.Round(Fix(Total)), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D), Math.Round(0D))
            Next
        End If
    End Sub

End Class
