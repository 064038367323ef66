' Builds year-by-year benefit illustrations for plans 814, 815 and 816 by adding ten-value rows to
' a DataGridView passed by reference. Plan 814 is handed to a generator in perfectDBnew.PlanDB.
' The premium-paying plan 815 and the single-premium plan 816 are computed here. Each policy year
' gives one row: the calendar year taken from characters 6 to 9 of DOC, the age, then benefit,
' premium, tax and surrender columns. After the term, further rows cover the years past maturity,
' ending either in a final payout row or in a hand-off to a pension flow when X.ConvertToPension
' is "YES". Bonus, surrender and rate factors come from lookups such as m.Bonus2013, GetRate and
' members of Common.
Imports Perfect_Agent_Plus.CashFlow
Imports Perfect_Agent_Plus.Common


Partial Public Class AllCal

    ''' <summary>
    ''' Plan 814 in the call shape of GSF_ENDOW815: the rows come from the 814 generator of
    ''' perfectDBnew.PlanDB, which takes no term-rider or CIR option.
    ''' </summary>
    Public Shared Sub GSF_ENDOW814(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView)
        ' Passes every argument except TRYes and CIRYes. The generator takes Mode before Bonus and
        ' BonusChange, so the argument order here differs from this method's own signature.
        perfectDBnew.PlanDB.GSF_ENDOW814(Plan, Age, Term, PPT, DOC, SO, SA, Premium, DAB, DABYesNo, TAX, Mode, Bonus, BonusChange, DGV)
    End Sub

    ''' <summary>
    ''' Fills DGV for plan 815 in stages. First comes one row per policy year from 1 to Term. Next
    ''' come either SO settlement-option rows or a single maturity row, or else a pension hand-off.
    ''' Then come rows until age 99 and a last row paying SA. Rider premiums are added only when
    ''' TRYes or CIRYes is exactly "YES". Mode must not be empty, because its first letter is read
    ''' every year.
    ''' </summary>
    Public Shared Sub GSF_ENDOW815(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView)

        ' Called for its effect before the loan and bonus rate lookups; nothing it returns is kept
        ' here.
        GetGSVF(Plan, Term)
        Dim LaonRate As String = GetLaonRate(Plan, Term)
        ' Kept as a string because it is passed unchanged to GetRate, with the loan rate, for
        ' every policy year.
        Dim BonusRate As String = GetBonusRate(Plan, Term, PPT)

        'YEAR WISE STARTS----

        If BonusChange.Equals("Yes") Then
            ' BonusChange must be exactly "Yes", unlike the rider flags, which are checked against
            ' "YES". The user's Bonus then replaces the table rate both here and in the yearly
            ' loop.
            BonusRate = Convert.ToString(Bonus)
        End If
        Dim IncBonusOption As Double = 0
        Dim TRPremium As Double = 0
        Dim OpeningPremium As Double = 0
        Dim keyman As Integer = 0
        Dim FabYesNo As String = Nothing
        Dim DOB As Integer = 0
        Dim NeoBonus As Double = 0
        Dim NEOBonus1 As Double = 0
        Dim IntrestonSV As Double = 0
        Dim FirYearSV As Double = 0
        Dim TerminalDivident As Double = 0
        Dim CashBackyear As Double = 0
        Dim FirYear_CBUtilized As Double = 0
        Dim DABSA As Double = 0
        Dim YearPremium As Double = 0
        Dim SVLastYear As Double = 0
        Dim RestYearSV As Double = 0
        Dim Topup As Double = 0
        Dim Withdrawal2 As Double = 0
        Dim Withdrawal1 As Double = 0
        Dim YearTax As Double = 0
        Dim YearNTax As Double = 0
        Dim ProposerAge As String = Nothing
        Dim Deductibles As Double = 0
        Dim ModeText As String = Nothing
        Dim PremiumNAch As Double = 0
        Dim PrevPremium As Double = 0
        Dim SVFactor As Double = 0
        Dim GuaranteedAddition As Double = 0
        Dim DABAccu As Double = 0
        Dim SVLastyear1 As Double = 0
        keyman = 0
        NEOBonus1 = 0
        FirYearSV = 0
        GuaranteedAddition = 0
        Dim Premium1CIR() As Double = {0, 0, 0, 0, 0}
        Dim CIRYly As Double = 0
        Dim CIRHly As Double = 0
        Dim CIRQly As Double = 0
        Dim CIRMly As Double = 0
        Dim Premium1RIDER() As Double = {0, 0, 0, 0, 0}
        Dim RiderTotal As Double = 0
        Dim TRYly As Double = 0
        Dim TRHly As Double = 0
        Dim TRQly As Double = 0
        Dim TRMly As Double = 0


        If CIRYes = "YES" Then
            ' Index 0 of the CIR array is not read. Indices 1 to 4 are per-instalment amounts for
            ' yearly, half-yearly, quarterly and monthly payment, as the mode selection in the
            ' loop multiplies them.
            Premium1CIR = Common.CIRPremium(Plan, Term, PPT, Age, SA)

            CIRYly = Premium1CIR(1)
            CIRHly = Premium1CIR(2)
            CIRQly = Premium1CIR(3)
            CIRMly = Premium1CIR(4)
        End If
        If TRYes = "YES" Then

            ' Unlike the CIR array, index 0 of this array is kept, as TRPremium.
            Premium1RIDER = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)

            TRPremium = Premium1RIDER(0)
            TRYly = Premium1RIDER(1)
            TRHly = Premium1RIDER(2)
            TRQly = Premium1RIDER(3)
            TRMly = Premium1RIDER(4)

        End If
        ' Combined rider cost per instalment for each mode; each stays 0 when neither rider is
        ' chosen.
        Dim RiderYly As Double = TRYly + CIRYly
        Dim RiderHly As Double = TRHly + CIRHly
        Dim RiderQly As Double = TRQly + CIRQly
        Dim RiderMly As Double = TRMly + CIRMly
        Dim VPay As Double = 0
        ' keyman is the policy year, running from 1 to Term. The last pass leaves values in
        ' Deductibles, IntrestonSV, TerminalDivident, DABSA, ProposerAge and DOB, and these feed
        ' the rows after maturity.
        While keyman < Term
            FabYesNo = "Y"
            keyman = keyman + 1
            ProposerAge = Convert.ToString(Age + keyman - 1)
            ' Characters 6 to 9 of DOC are read as the start year. For example, "15/04/2020" gives
            ' 2020 in year 1 and 2021 in year 2. A DOC shorter than ten characters throws.
            DOB = Convert.ToInt32(DOC.Substring(6, 4)) + keyman - 1
            Deductibles = SA
            NeoBonus = 1
            NEOBonus1 = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                NEOBonus1 = Bonus
            End If
            ' Accrued bonus grows linearly with the year. With a rate of 50 per thousand and SA
            ' 100000, year 3 gives Round(50 × 100000 × 3 / 1000) = 15000.
            IntrestonSV = Math.Round(NEOBonus1 * Deductibles * keyman / 1000)
            ' The m.Fab2007 addition is looked up only from year 15. GuaranteedAddition starts at
            ' 0 and is not set before then, so it stays 0 through year 14.
            If keyman >= 15 Then
                GuaranteedAddition = m.Fab2007(CInt(Fix(Deductibles)), keyman)
            Else
                FirYearSV = 0
            End If
            If FabYesNo.Equals("N") Then
                GuaranteedAddition = 0
            End If
            FirYearSV = GuaranteedAddition
            ' Per thousand of SA: SA 100000 with an addition of 20 gives 2000.
            TerminalDivident = Math.Round(Deductibles * GuaranteedAddition / 1000)
            CashBackyear = 0
            FirYear_CBUtilized = 0
            PremiumNAch = TRPremium
            PrevPremium = OpeningPremium
            ModeText = Mode
            Dim Mode1 As Integer = 0
            ' Maps the first letter of Mode to instalments per year and an annual rider cost: Y or
            ' S gives 1, H gives 2, Q gives 4, and M or E gives 12. Any other letter leaves Mode1
            ' at 0 and VPay at its previous value.
            If ModeText.Substring(0, 1).Equals("Y") OrElse ModeText.Substring(0, 1).Equals("S") Then
                Mode1 = 1
                VPay = RiderYly

            ElseIf ModeText.Substring(0, 1).Equals("H") Then
                Mode1 = 2
                VPay = RiderHly * 2
            ElseIf ModeText.Substring(0, 1).Equals("Q") Then
                Mode1 = 4
                VPay = RiderQly * 4
            ElseIf ModeText.Substring(0, 1).Equals("M") Then
                Mode1 = 12
                VPay = RiderMly * 12
            ElseIf ModeText.Substring(0, 1).Equals("E") Then
                Mode1 = 12
                VPay = RiderMly * 12
            End If
            ' Computed before DABSA is updated below, so it uses the previous year's value, which
            ' is 0 in year 1.
            Dim RestYearTax As Double = DABSA / 1000 / Mode1
            ' DAB cover applies only up to age 70; from age 71 DABSA is 0.
            If Convert.ToInt32(ProposerAge) <= 70 Then

                DABSA = DAB
            Else
                DABSA = 0
            End If
            Dim CumPrem As Double = Premium
            Dim NachCha As Double = 0
            IncBonusOption = Premium
            Dim telebank As Double = 0
            ' Above age 75 none of the per-mode branches run, so telebank and NachCha stay 0 and
            ' DABAccu keeps its previous value. This makes both the premium paid to date and the
            ' final YearPremium 0 for those years.
            If Convert.ToInt32(ProposerAge) > 75 Then
                IncBonusOption = IncBonusOption - RestYearTax
                YearPremium = Math.Round(IncBonusOption * Mode1)
            Else
                If ModeText.Substring(0, 1).Equals("Y") Then
                    YearPremium = IncBonusOption
                    ' The DAB charge per instalment is 1 per thousand of DAB divided by the
                    ' instalments per year: DAB 100000 paid quarterly gives Round(25) = 25.
                    DABAccu = Math.Round(DAB * 0.001)
                    telebank = Premium
                    NachCha = 1
                ElseIf ModeText.Substring(0, 1).Equals("H") Then
                    YearPremium = IncBonusOption * 2
                    DABAccu = Math.Round(DAB * 0.001 / 2)
                    telebank = Premium * 2
                    NachCha = 2
                ElseIf ModeText.Substring(0, 1).Equals("Q") Then
                    YearPremium = IncBonusOption * 4
                    DABAccu = Math.Round(DAB * 0.001 / 4)
                    telebank = Premium * 4
                    NachCha = 4
                ElseIf ModeText.Substring(0, 1).Equals("M") Then
                    YearPremium = IncBonusOption * 12
                    DABAccu = Math.Round(DAB * 0.001 / 12)
                    telebank = Premium * 12
                    NachCha = 12
                ElseIf ModeText.Substring(0, 1).Equals("E") Then
                    YearPremium = IncBonusOption * 12
                    DABAccu = Math.Round(DAB * 0.001 / 12)
                    telebank = Premium * 12
                    NachCha = 12
                End If
            End If

            ' telebank becomes the total premium paid to date: 5000 half-yearly in year 3 gives
            ' 5000 × 2 × 3 = 30000.
            telebank = telebank * keyman
            SVFactor = GSVofPrms815(keyman, Term)
            ' Surrender value of premiums is a percentage factor of the premiums paid: 30000 at a
            ' factor of 50 gives 15000. The bonus part applies its own factor to the accrued
            ' bonus.
            Dim SVofPrms As Double = Math.Round(telebank * SVFactor / 100)
            SVFactor = GSVofBonus815(keyman, Term)
            Dim SVofBonus As Double = Math.Round(IntrestonSV * SVFactor / 100)
            SVLastYear = SVofPrms + SVofBonus
            ' SATD is the share of SA earned so far plus the accrued bonus. In the last year the
            ' factor is forced to 100, so the full amount counts.
            Dim SATD As Double = (Deductibles * keyman / Term) + IntrestonSV
            SVFactor = FindSVFactorEND(keyman, Term)
            If (keyman = Term) Then SVFactor = 100
            Dim SpecialSV As Double = SATD * SVFactor / 100
            Topup = (Deductibles * keyman / Term)
            ' The fixed factor is raised to the number of remaining years; with Term 20 in year 18
            ' it is squared. It then scales the earned SA share before the sv2atable factor,
            ' indexed by current age plus Term, is applied.
            Dim Combinationfactor As Double = (0.925925925925926) ^ (Term - keyman)
            Combinationfactor = Combinationfactor * Topup
            SVFactor = sv2atable(6, Convert.ToInt32(ProposerAge) + Term)
            Dim Combination As Double = SpecialSV + (Combinationfactor) * SVFactor / 100

            If (SVLastYear <= Combination) Then
                SVLastyear1 = Combination
            Else
                SVLastyear1 = SVLastYear
            End If
            SVLastyear1 = SVLastYear
            ' Tracing the bands: terms up to 24 take 90%, 25 to 27 take 80%, 28 to 31 take 70%,
            ' and 32 or more take 60%.
            If Term < 25 Then
                RestYearSV = Math.Round(SVLastyear1 * 0.9)
            ElseIf Term > 23 AndAlso Term < 28 Then
                RestYearSV = Math.Round(SVLastyear1 * 0.8)
            ElseIf Term <= 27 OrElse Term >= 32 Then
                RestYearSV = Math.Round(SVLastyear1 * 0.6)
            Else
                RestYearSV = Math.Round(SVLastyear1 * 0.7)
            End If
            ' Surrender values are zeroed for the first three policy years.
            If keyman < 4 Then
                SVLastyear1 = 0
                RestYearSV = 0
                SVLastYear = 0
            End If
            ' Column 3 is 125% of SA plus accrued bonus and the terminal amount. Column 4 adds the
            ' DAB cover, but from age 71 it falls back to SA alone.
            Withdrawal2 = Deductibles * 1.25 + IntrestonSV + TerminalDivident
            Withdrawal1 = DABSA + Withdrawal2
            If Convert.ToInt32(ProposerAge) > 70 Then
                Withdrawal1 = Deductibles
            End If
            Dim YearPro As Double = TAX
            ' The tax benefit is dropped for the S mode, for terms under 10 years, and when SA is
            ' less than ten times the yearly premium; for example, SA 100000 against 12000 a year
            ' gives a ratio of 8.3.
            If ModeText.Substring(0, 1).Equals("S") Then
                YearPro = 0
            Else
                If (Term < 10) Then
                    YearPro = 0
                ElseIf (Deductibles / YearPremium < 10) Then
                    YearPro = 0
                End If
            End If

            If DABYesNo.Equals("No") Then
                DABAccu = 0
            End If

            ' The DAB charge and the yearly rider cost VPay are added to the instalment premium.
            ' FirstYear_Tax applies in year 1 and RestYear_Tax afterwards, and the result is
            ' multiplied by the instalments per year. The value set on the next line is only
            ' tested for being positive.
            CumPrem = CumPrem + DABAccu + VPay
            YearPremium = CumPrem + DABAccu + VPay
            If keyman > 1 Then
                If YearPremium > 0 Then
                    YearPremium = Math.Round(CumPrem * Common.RestYear_Tax) * NachCha
                End If
            Else
                If YearPremium > 0 Then
                    YearPremium = Math.Round(CumPrem * Common.FirstYear_Tax) * NachCha
                End If
            End If
            Dim Total As Double = 0
            ' Tax saving is figured on at most 100000 of premium: a YearPremium of 150000 at 10%
            ' gives 10000. YearNTax is the premium net of that saving.
            Total = If(YearPremium <= 100000, YearPremium, 100000)
            YearTax = Math.Round(Total * YearPro / 100)
            YearNTax = YearPremium - YearTax
            ' Mode is cut to its first letter for GetRate, with SS or NACH forms turned into M and
            ' S into O. Because Mode keeps this change, later years see the single letter, and an
            ' S policy is read as O, which matches none of the mode branches above.
            If Mode.Contains("SS") OrElse Mode.Contains("NACH") Then
                Mode = "M"
            End If
            Mode = Mode.Substring(0, 1)
            If Mode.Equals("S") Then
                Mode = "O"
            End If

            ' GetRate receives every figure as a string. Its first two results replace the
            ' surrender values computed above, and these are what the row shows.
            Dim arr() As Integer = GetRate(BonusRate, LaonRate, Convert.ToString(keyman), Mode, Convert.ToString(Premium), Convert.ToString(Deductibles), Convert.ToString(Term), Convert.ToString(PPT))
            Dim Tydbc As Integer = arr(0)
            Dim Tydbca As Integer = arr(1)
            RestYearSV = Tydbca
            SVLastYear = Tydbc



            ' Each row carries ten values in a fixed order: year, age, two benefit amounts,
            ' premium, tax, net premium, two surrender values, and a last column used for payouts.
            ' CInt(Fix(...)) drops the fraction first.
            DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(CInt(Fix(Withdrawal2))), Math.Round(CInt(Fix(Withdrawal1))), Math.Round(CInt(Fix(YearPremium))), Math.Round(CInt(Fix(YearTax))),
                         Math.Round(CInt(Fix(YearNTax))), Math.Round(CInt(Fix(SVLastYear))), Math.Round(CInt(Fix(RestYearSV))), Math.Round(0))

        End While
        Dim SVLastyear2 As Double
        Dim OneBonus As Double
        ' With more than one settlement instalment, the maturity total is spread over SO rows
        ' using the per-thousand percentages from SettlementOption. Filler rows then run to age
        ' 99.
        If SO > 1 Then
            Dim restPercent As Double = 0
            Dim restBonusPercent As Double = 0
            Topup = Deductibles + IntrestonSV + TerminalDivident
            For i As Integer = 1 To SO
                Dim arrResult() As Double = SettlementOption(SO, i)
                restPercent = arrResult(0)
                restBonusPercent = arrResult(1)

                ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
                DOB = DOB + 1

                Topup = Deductibles + IntrestonSV + TerminalDivident
                ' Each settlement row pays restPercent per thousand of SA plus bonus plus the
                ' terminal amount: 250 per thousand of a 200000 total gives 50000.
                GuaranteedAddition = Math.Round(restPercent * Topup / 1000)
                OneBonus = Math.Round(Topup * restBonusPercent / 1000)
                SVFactor = FindSVFactor149(Convert.ToInt32(ProposerAge))
                SVLastyear2 = Math.Round(SVFactor * Deductibles / 100)
                RestYearSV = SVLastyear2 * 0.9
                ' Rounds down to a multiple of 250: 9100.8 becomes 9000.
                RestYearSV = RestYearSV - RestYearSV Mod 250

                ' DABSA still holds its value from the last policy year, so the cover is dropped
                ' once the age passes 70.
                SVLastyear1 = Deductibles + DABSA
                If Convert.ToInt32(ProposerAge) > 70 Then
                    SVLastyear1 = Deductibles
                End If
                DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(CInt(Fix(OneBonus)) + CInt(Fix(Deductibles))), Math.Round(CInt(Fix(OneBonus)) + CInt(Fix(SVLastyear1))),
                            Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(SVLastyear2))), 0, Math.Round(CInt(Fix(GuaranteedAddition))))
            Next
            ' Adds one row per year from the age reached until age 99; an age already at 99 or
            ' more adds none.
            While (Convert.ToInt32(ProposerAge) < 99)
                ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
                DOB = DOB + 1

                SVFactor = FindSVFactor149(Convert.ToInt32(ProposerAge))
                SVLastyear2 = Math.Round(SVFactor * Deductibles / 100)
                RestYearSV = SVLastyear2 * 0.9
                RestYearSV = RestYearSV - RestYearSV Mod 250
                SVLastyear1 = Deductibles + DABSA
                If Convert.ToInt32(ProposerAge) > 70 Then
                    SVLastyear1 = Deductibles
                End If
                DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(CInt(Fix(Deductibles))), Math.Round(CInt(Fix(SVLastyear1))), Math.Round(0), Math.Round(0),
                             Math.Round(0), Math.Round(CInt(Fix(SVLastyear2))), 0, Math.Round(0))
            End While
        Else
            ' Single-payment path. The row for the year after the term shows double SA as the
            ' death benefit, with the full maturity total in the last column.
            ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
            DOB = DOB + 1
            ' Here the sv2atable factor is taken at the new age, while the loop below uses the age
            ' before it.
            Dim GA As Double = sv2atable(6, Convert.ToInt32(ProposerAge))
            SVLastyear2 = Math.Round(GA * Deductibles / 100)
            RestYearSV = SVLastyear2 * 0.9
            RestYearSV = RestYearSV - RestYearSV Mod 250
            Topup = Deductibles + IntrestonSV + TerminalDivident


            ' The maturity total is split into a payout and a pension purchase, and PensionFlow815
            ' writes the remaining rows. Age was already advanced above, so this row falls two
            ' years after the last policy year.
            If X.ConvertToPension.Equals("YES") Then
                ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
                DOB = DOB + 1
                Topup = Deductibles + IntrestonSV + TerminalDivident
                Dim pensionNO1 As Integer = 0
                ' For example, a 200000 total with PensionRet818 at 25 pays 50000 in the last
                ' column, and the other 150000 divided by FirstYear_Tax189 becomes pensionNO1.
                Dim PensionEductbible As Integer = Math.Round(Math.Round(Topup * Common.PensionRet818 / 100))
                pensionNO1 = Math.Round(Math.Round((Topup - PensionEductbible) / Common.FirstYear_Tax189))
                DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(0), Math.Round(0), Math.Round(0),
                Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(Fix(PensionEductbible)))
                PensionFlow815(pensionNO1, ProposerAge, DOB, Common.pensionNo, Deductibles, DGV)
                ' Leaving here skips both the maturity row below and the final SA row.
                Exit Sub
            End If

            DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(CInt(Fix(Deductibles))), Math.Round(CInt(Fix(Deductibles + Deductibles))), Math.Round(0),
                            Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(SVLastyear2))), 0, Math.Round(CInt(Fix(Topup))))
            While (Convert.ToInt32(ProposerAge) < 99)
                ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
                DOB = DOB + 1
                Dim GA1 As Double = sv2atable(6, Convert.ToInt32(ProposerAge) - 1)
                SVLastyear2 = Math.Round(GA1 * Deductibles / 100)
                RestYearSV = SVLastyear2 * 0.9
                RestYearSV = RestYearSV - RestYearSV Mod 250
                SVLastyear1 = Deductibles + DABSA
                If Convert.ToInt32(ProposerAge) > 70 Then
                    SVLastyear1 = Deductibles
                End If
                DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(CInt(Fix(Deductibles))), Math.Round(CInt(Fix(SVLastyear1))), Math.Round(0), Math.Round(0),
                             Math.Round(0), Math.Round(CInt(Fix(SVLastyear2))), 0, Math.Round(0))
            End While

        End If
        ' Closes both paths that end without a pension, with a row paying SA at the age after the
        ' last filler row, normally 100.
        ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
        DOB = DOB + 1
        DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(CInt(Fix(Deductibles))),
                     Math.Round(CInt(Fix(Deductibles))), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(Deductibles))))

    End Sub

    ''' <summary>
    ''' Fills DGV for the single-premium plan 816. There are Term yearly rows built from the
    ''' premium, SA and a loyalty rate, followed by either a maturity payout row or a pension
    ''' hand-off.
    ''' </summary>
    Public Shared Sub GSF_SGL816(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer,
                                 ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double,
                                 ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView, ByVal Loyal As Double, ByVal LoyalChange As String)

        Dim IncBonusOption As Double = 0
        Dim SVofBonus As Double = 0
        Dim PremiumPaid As Double = 0
        Dim year As Integer = 0
        Dim FabYesNo As String = Nothing
        Dim DOB As Integer = 0
        Dim NeoBonus As Double = 0
        Dim NeoBonus1 As Double = 0
        Dim IntrestonSV As Double = 0
        Dim FirYearSV As Double = 0
        Dim TerminalDivident As Double = 0
        Dim FirYear_CBUtilized As Double = 0
        Dim PremiumNAch As Double = 0
        Dim BReduced As Double = 0
        Dim YearTax As Double = 0
        Dim ReductionFor_Withdrawal2 As Double = 0
        Dim RestYearSv816 As Double = 0
        Dim CashBack As Double = 0
        Dim Paidupva As Double = 0
        Dim PaidupvathApplic As Double = 0
        Dim TotalDeductibles As Double = 0
        Dim YearNTax As Double = 0
        Dim ProposerAge As String = Nothing
        Dim Add As Double = 0
        Dim Mode1 As String = Nothing
        Dim SVTP As Double = 0
        Dim CumPrem As Double = 0
        Dim GuaranteedAddition2 As Double = 0
        Dim FAB As Double = 0
        Dim Desc_Sv816 As Double = 0
        Dim DABAccu As Double = 0
        Dim VPay As Double = 0
        ' BA2005 is the per-thousand addition used for paid-up values and maturity. It is 130
        ' unless LoyalChange is exactly "Yes", in which case Loyal is used.
        Dim BA2005 As Double = 130
        Dim totalpremium As Double = Premium

        If LoyalChange.Equals("Yes") Then
            BA2005 = Loyal
        End If

        ' year runs from 1 to Term. With a Term of 0 or less, no yearly rows are added and Add
        ' stays 0.
        While year < Term
            FabYesNo = "Y"
            year = year + 1
            ProposerAge = Convert.ToString(Age + year - 1)

            DOB = Convert.ToInt32(DOC.Substring(6, 4)) + year - 1
            Add = SA
            NeoBonus = 1
            NeoBonus1 = m.Bonus2013(Term, Plan)
            IntrestonSV = Math.Round(NeoBonus1 * Add * year / 1000)
            If year >= 15 Then
                FAB = m.Fab2007(CInt(Fix(Add)), year)
            Else
                FirYearSV = 0
            End If
            If FabYesNo.Equals("N") Then
                FAB = 0
            End If
            FirYearSV = FAB
            TerminalDivident = Math.Round(Add * FAB / 1000)
            FirYear_CBUtilized = 0
            PremiumNAch = 0

            SVTP = SVofBonus
            CumPrem = PremiumPaid
            Mode1 = "Single"
            Dim RedFactor As Double = BReduced / 1000 / 1
            BReduced = 0
            ' VPay is the single premium, the base for both surrender values and the maturity
            ' payout.
            VPay = totalpremium
            ' Premium tax shows only in year 1, as Round(Premium × FirstYear_Tax); later years
            ' show 0.
            If year > 1 Then
                IncBonusOption = 0
                YearTax = 0
            Else
                YearTax = Math.Round(totalpremium * Common.FirstYear_Tax)
            End If
            If DABYesNo.Equals("No") Then
                DABAccu = 0
            End If

            ' Surrender value floor: 70% of the premium in year 1 and 90% afterwards.
            If year <> 1 Then
                ReductionFor_Withdrawal2 = Math.Round(totalpremium * 90 / 100)
            Else
                ReductionFor_Withdrawal2 = Math.Round(totalpremium * 70 / 100)
            End If

            ' The shown surrender value is the larger of the SV816 percentage of the premium and
            ' the floor. For premium 100000 in year 1 with a factor of 65, that is 65000 against a
            ' floor of 70000, so 70000 is shown.
            Dim SSV As Double = SV816(year)
            Dim SVNextYear As Double = Math.Round(SSV * VPay / 100)
            If SVNextYear <= ReductionFor_Withdrawal2 Then
                Desc_Sv816 = ReductionFor_Withdrawal2
            Else
                Desc_Sv816 = SVNextYear
            End If

            ' The second surrender column is 60%, rounded down to a multiple of 250: 70000 gives
            ' 42000. It is 0 in year 1.
            RestYearSv816 = Math.Round(Desc_Sv816 * 0.6)
            RestYearSv816 = RestYearSv816 - RestYearSv816 Mod 250
            If year < 2 Then
                RestYearSv816 = 0
            End If

            ' From year 6 the paid-up value adds BA2005 per thousand of SA: SA 100000 at 130 gives
            ' 113000.
            If year >= 6 Then
                Paidupva = Math.Round(Add + Add / 1000 * BA2005)
            Else
                Paidupva = Add
            End If
            PaidupvathApplic = Paidupva
            ' Cash back of 15% of SA is paid only in years 4, 7, 10 and 13, which is 15000 on SA
            ' 100000.
            If Not (4 = year OrElse 7 = year OrElse 10 = year OrElse 13 = year) Then
                CashBack = 0
            Else
                CashBack = Math.Round(Add * 0.15)
            End If

            TotalDeductibles = 0
            ' With no deductibles, the net column equals the tax column.
            YearNTax = YearTax - TotalDeductibles

            ' Same ten-column layout as plan 815, with the paid-up value filling both benefit
            ' columns.
            DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(CInt(Fix(Paidupva))),
                         Math.Round(CInt(Fix(PaidupvathApplic))), Math.Round(CInt(Fix(YearTax))), Math.Round(CInt(Fix(TotalDeductibles))), Math.Round(CInt(Fix(YearNTax))), Math.Round(CInt(Fix(Desc_Sv816))), Math.Round(CInt(Fix(RestYearSv816))),
                         Math.Round(CInt(Fix(CashBack))))

        End While
        ' The payout after the term is the premium plus BA2005 per thousand of SA: 100000 + 13000
        ' = 113000. The pension path splits it as plan 815 does, and PensionFlow2 writes the
        ' remaining rows.
        If X.ConvertToPension.Equals("YES") Then
            ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
            DOB = DOB + 1
            CashBack = Math.Round(VPay + Add / 1000 * BA2005)
            Dim pensionNO1 As Integer = 0
            Dim PensionEductbible As Integer = Math.Round(Math.Round(CashBack * Common.PensionRet818 / 100))
            pensionNO1 = Math.Round(Math.Round((CashBack - PensionEductbible) / Common.FirstYear_Tax189))
            DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(0), Math.Round(0), Math.Round(0),
            Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(Fix(PensionEductbible)))
            PensionFlow2(pensionNO1, ProposerAge, DOB, Common.pensionNo, DGV)
        Else
            CashBack = Math.Round(VPay + Add / 1000 * BA2005)
            ProposerAge = Convert.ToString(Convert.ToInt32(ProposerAge) + 1)
            DOB = DOB + 1
            DGV.Rows.Add(DOB, Convert.ToInt32(ProposerAge), Math.Round(0), Math.Round(0), Math.Round(0),
                         Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(CashBack))))
        End If

    End Sub
End Class
