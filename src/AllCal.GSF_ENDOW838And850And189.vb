' Builds year-by-year illustration rows for three plans and appends them to DataGridView grids.
' GSF_ENDOW838 loops over the policy term, working out each year's death benefit, modal premium
' with riders and DAB, tax, and surrender values. It then adds maturity rows in one of three ways:
' a pension handed to PensionFlow2, settlement-option instalments, or a single lump sum.
' GSF_ENDOW850 reads its inputs from the P850 form and writes rows up to age 100 into two grids.
' GSF_ENDOW189 expands the four amounts returned by PensionFlow into yearly rows up to age 100.
' Every row this file adds directly has ten values.
Imports System.Net.Mail
Imports System.Data.SQLite


Partial Public Class AllCal

#Region "GoldenSavingFlexibleEndowment838"
    ''' <summary>
    ''' DOC must hold a four-digit year at characters 7 to 10, because Substring(6, 4) reads the
    ''' calendar year from there. Mode is matched on its first letter only. The flag strings are
    ''' compared case-sensitively: "YES" for the riders, "Yes" for BonusChange, and "No" for
    ''' DABYesNo.
    ''' </summary>
    Public Shared Sub GSF_ENDOW838(
                              ByVal Plan As Integer,
                              ByVal Age As Integer,
                              ByVal Term As Integer,
                              ByVal PPT As Integer,
                              ByVal DOC As String,
                              ByVal SO As Integer,
                              ByVal SA As Integer,
                              ByVal Premium As Double,
                              ByVal DAB As Double,
                              ByVal DABYesNo As String,
                              ByVal TAX As Double,
                              ByVal Bonus As Double,
                              ByVal BonusChange As String,
                              ByVal Mode As String,
                              ByVal TRYes As String,
                              ByVal CIRYes As String,
                              ByRef DGV As DataGridView
                              )


        Dim AddtotWo As Double = 0
        Dim trTot As Double = 0
        Dim Dyear As Integer = 0
        Dim FabYes As String = Nothing
        Dim Cdob As Integer = 0
        Dim FAB1000, BonusRate, Bonusamt, FabAmt, DABSA, ModePremTot, Guaranteevalofbonus, Bonusbal, SvBonus25, Fab, AddtTotBenefit As Double
        FAB1000 = 0 : BonusRate = 0 : Bonusamt = 0 : FabAmt = 0 : DABSA = 0 : ModePremTot = 0
        Guaranteevalofbonus = 0 : Bonusbal = 0 : SvBonus25 = 0 : Fab = 0 : AddtTotBenefit = 0
        Dim Tax1 As Double = 0
        Dim Taxrate As Double = 0
        Dim CurAge As String = Nothing
        Dim BscSA As Double = 0
        Dim ModeStr As String = Nothing
        Dim RiderTot As Double = 0
        Dim FabRate As Double = 0
        Dim rd12 As Double = 0
        ' Both rider arrays start as zeros, so any rider left switched off adds nothing to the
        ' combined premiums below. Index 0 of the term-rider array (trTot) is later added into the
        ' death benefit, while index 0 of the CIR array is never read.
        Dim cirArr() As Double = New Double(4) {0, 0, 0, 0, 0}
        Dim CirYear As Double = 0, CirHalfYear As Double = 0, CirQuart As Double = 0, CirMonth As Double = 0
        Dim trArr() As Double = New Double(4) {0, 0, 0, 0, 0}
        Dim trYear As Double = 0, trHalfYear As Double = 0, trQuart As Double = 0, trMonth As Double = 0
        If CIRYes = "YES" Then
            cirArr = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            CirYear = cirArr(1)
            CirHalfYear = cirArr(2)
            CirQuart = cirArr(3)
            CirMonth = cirArr(4)
        End If

        If TRYes = "YES" Then
            trArr = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            trTot = trArr(0)
            trYear = trArr(1)
            trHalfYear = trArr(2)
            trQuart = trArr(3)
            trMonth = trArr(4)
        End If


        ' Each frequency's rider premium is the sum of the term-rider and CIR premiums for that
        ' frequency.
        Dim TotYear As Double = trYear + CirYear
        Dim TotHalfYear As Double = trHalfYear + CirHalfYear
        Dim TotQuart As Double = trQuart + CirQuart
        Dim TotMonth As Double = trMonth + CirMonth
        Dim RiderPrem As Double = 0

        ' Runs once per policy year, with Dyear going from 1 to Term. CurAge, Cdob, BscSA,
        ' Bonusamt and FabAmt keep their last-year values after the loop, and the maturity rows
        ' rely on them.
        While Dyear < Term
            FabYes = "Y"
            Dyear += 1
            CurAge = Convert.ToString(Age + Dyear - 1)
            ' Gives the calendar year of the row. For example, DOC "15/04/2020" yields 2020 in
            ' year 1 and 2024 in year 5.
            Cdob = Convert.ToInt32(DOC.Substring(6, 4)) + Dyear - 1
            BscSA = SA
            FAB1000 = 1
            BonusRate = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then BonusRate = Bonus
            ' Bonus accrued to date, which grows linearly with the year. For example, rate 40, SA
            ' 100000 and year 5 give 40*100000*5/1000 = 20000.
            Bonusamt = Math.Round(BonusRate * BscSA * Dyear / 1000)
            ' FabRate is looked up only from year 15 onward, so it stays 0 in earlier years.
            If Dyear >= 15 Then
                FabRate = m.Fab2007(CInt(Fix(BscSA)), Dyear)
            End If
            If FabYes.Equals("N") Then FabRate = 0
            FabAmt = Math.Round(BscSA * FabRate / 1000)
            RiderTot = trTot
            ModeStr = Mode
            Dim ModeFac As Integer = 0

            ' The first letter of Mode sets the instalments per year and annualises the combined
            ' rider premium. "Y" and "S" both use the yearly rider premium once.
            If ModeStr.Substring(0, 1).Equals("Y") OrElse ModeStr.Substring(0, 1).Equals("S") Then
                ModeFac = 1
                RiderPrem = TotYear
            ElseIf ModeStr.Substring(0, 1).Equals("H") Then
                ModeFac = 2
                RiderPrem = TotHalfYear * 2
            ElseIf ModeStr.Substring(0, 1).Equals("Q") Then
                ModeFac = 4
                RiderPrem = TotQuart * 4
            ElseIf ModeStr.Substring(0, 1).Equals("M") Then
                ModeFac = 12
                RiderPrem = TotMonth * 12
            ElseIf ModeStr.Substring(0, 1).Equals("E") Then
                ModeFac = 12
                RiderPrem = TotMonth * 12
            End If
            ' DABSA is assigned only below this point, so it still holds last year's value here.
            ' In year 1, therefore, DAB1 is 0.
            Dim DAB1 As Double = DABSA / 1000 / ModeFac
            ' The DAB cover counts toward the benefit only up to age 70.
            If Convert.ToInt32(CurAge) <= 70 Then
                DABSA = DAB
            Else
                DABSA = 0
            End If
            Dim Taxtot As Double = Premium
            Dim ModeFactor As Double = 0
            AddtotWo = Premium
            If Convert.ToInt32(CurAge) > 75 Then
                AddtotWo = AddtotWo - DAB1
                ModePremTot = Math.Round(AddtotWo * ModeFac)
            Else
                ' rd12 is the DAB premium per instalment: DAB per thousand, rounded, split by
                ' frequency. For example, DAB 500000 paid monthly gives Round(500/12) = 42.
                ' ModeFactor is set only for Y, H, Q, M and E.
                If ModeStr.Substring(0, 1).Equals("Y") Then
                    ModePremTot = AddtotWo
                    rd12 = Math.Round(DAB * 0.001)
                    rd12 = rd12 * 1
                    ModeFactor = 1.0
                ElseIf ModeStr.Substring(0, 1).Equals("H") Then
                    ModePremTot = AddtotWo * 2
                    rd12 = Math.Round((DAB * 0.001) / 2)
                    ModeFactor = 2.0
                ElseIf ModeStr.Substring(0, 1).Equals("Q") Then
                    ModePremTot = AddtotWo * 4
                    rd12 = Math.Round((DAB * 0.001) / 4)
                    ModeFactor = 4.0
                ElseIf ModeStr.Substring(0, 1).Equals("M") Then
                    ModePremTot = AddtotWo * 12
                    rd12 = Math.Round((DAB * 0.001) / 12)
                    ModeFactor = 12.0
                ElseIf ModeStr.Substring(0, 1).Equals("E") Then
                    ModePremTot = AddtotWo * 12
                    rd12 = Math.Round((DAB * 0.001) / 12)
                    ModeFactor = 12.0
                End If
            End If

            ' Surrender-value percentages are keyed on completed years, Dyear-1, and apply to
            ' premiums and bonus accrued up to last year.
            Dim SVofprem As Double = SVofPrms838(Dyear - 1, Term)
            Dim SVofBonus10 As Double = SVofBonuses838(Dyear - 1, Term)
            Dim BonusTillLastYear As Double = Math.Round(BscSA / 1000 * BonusRate * (Dyear - 1))
            Dim RedBonus As Double = Math.Round(BscSA / 1000 * BonusRate * Dyear)
            ' Caps the premium count at PPT years. For example, with PPT 10 and Dyear 14, Pentil
            ' becomes 11, so premiums paid equal Premium×10.
            Dim Pentil As Integer = Dyear
            If Pentil > PPT Then
                Pentil = PPT + 1
            End If
            Dim TotPremtilllastyrD As Double = Math.Round(Premium * (Pentil - 1))
            Dim SVofBonus1000 As Double = Math.Round(BonusTillLastYear * SVofBonus10 / 100)
            Dim SvGuaranteeDvalD As Double = Math.Round(TotPremtilllastyrD * SVofprem / 100)
            Guaranteevalofbonus = Math.Round(SVofBonus1000 + SvGuaranteeDvalD)
            ' Takes 90% of the guaranteed value and rounds it down to a multiple of 250. For
            ' example, 12345 gives 11110.5, which becomes 11000.
            Bonusbal = Guaranteevalofbonus * 0.9
            Bonusbal -= Bonusbal Mod 250
            ' No guaranteed value or balance is shown in the first three years.
            If Dyear <= 3 Then
                Guaranteevalofbonus = 0
                Bonusbal = 0
            End If
            ' Sets the sum-assured multiplier by year band: 1, 1.25, 1.5 or 2. After year 20 it
            ' stays at the 1 set at the top of the loop. For example, year 12 with SA 100000 gives
            ' 150000.
            If Dyear <= 5 Then FAB1000 = 1
            If Dyear >= 6 And Dyear <= 10 Then FAB1000 = 1.25
            If Dyear >= 11 And Dyear <= 15 Then FAB1000 = 1.5
            If Dyear >= 16 And Dyear <= 20 Then FAB1000 = 2

            ' The death benefit is the multiplied SA plus the term-rider total plus the bonus
            ' accrued to this year. The DAB cover is added on top, except for ages under 18.
            Fab = BscSA * FAB1000 + RiderTot + RedBonus
            AddtTotBenefit = DABSA + Fab

            If Convert.ToInt32(CurAge) < 18 Then
                AddtTotBenefit = Fab
            End If

            If DABYesNo.Equals("No") Then
                rd12 = 0
            End If
            ' Taxtot is the premium plus the DAB instalment plus the annualised rider premium. Any
            ' value above zero is then scaled by FirstYear_Tax in year 1, or RestYear_Tax
            ' afterwards, and multiplied by ModeFactor.
            Taxtot = Taxtot + rd12 + RiderPrem
            ModePremTot = Taxtot + rd12 + RiderPrem
            If Dyear > 1 Then
                If ModePremTot > 0 Then ModePremTot = Math.Round(Taxtot * Common.RestYear_Tax) * ModeFactor
            Else
                If ModePremTot > 0 Then ModePremTot = Math.Round(Taxtot * Common.FirstYear_Tax) * ModeFactor
            End If

            Dim taxamt As Double = 0
            ' The tax relief base is capped at 100000. For example, ModePremTot 120000 with TAX 30
            ' gives Tax1 = 30000 and Taxrate = 90000.
            taxamt = If(ModePremTot <= 100000, ModePremTot, 100000)
            Tax1 = Math.Round((taxamt * TAX) / 100)

            Taxrate = ModePremTot - Tax1

            ' Each amount is truncated toward zero by Fix and CInt before it is written.
            DGV.Rows.Add(Cdob, Convert.ToInt32(CurAge), Math.Round(CInt(Fix(Fab))), Math.Round(CInt(Fix(AddtTotBenefit))), Math.Round(CInt(Fix(ModePremTot))), Math.Round(CInt(Fix(Tax1))), Math.Round(CInt(Fix(Taxrate))), Math.Round(CInt(Fix(Guaranteevalofbonus))), Math.Round(CInt(Fix(Bonusbal))), Math.Round(0))
        End While


        ' Maturity handling depends on the shared X.ConvertToPension flag. SvBonus25, the maturity
        ' amount, is SA plus the final year's bonus plus FAB. PensionRet818 percent of it goes
        ' into the last column, and the remainder divided by FirstYear_Tax189 is passed to
        ' PensionFlow2.
        If X.ConvertToPension.Equals("YES") Then
            CurAge = Convert.ToString(Convert.ToInt32(CurAge) + 1)
            Cdob += 1
            SvBonus25 = BscSA + Bonusamt + FabAmt
            Dim afterTaxAmt3 As Integer = 0
            Dim PensionTax As Integer = CInt(Math.Round(SvBonus25 * Common.PensionRet818 / 100))
            afterTaxAmt3 = CInt(Math.Round((SvBonus25 - PensionTax) / Common.FirstYear_Tax189))
            DGV.Rows.Add(Cdob, Convert.ToInt32(CurAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(Fix(PensionTax)))
            PensionFlow2(afterTaxAmt3, CurAge, Cdob, Common.pensionNo, DGV)
        Else
            ' With more than one settlement option, SO rows are added, each advancing age and year
            ' by one. SettlementOption(SO, i) returns two per-thousand factors: the first fills
            ' the last column and the second fills both benefit columns.
            If SO > 1 Then
                Dim pen, pris As Double
                pen = 0 : pris = 0
                For i As Integer = 1 To SO
                    Dim SO1() As Double = SettlementOption(SO, i)
                    pen = SO1(0)
                    pris = SO1(1)
                    CurAge = Convert.ToString(Convert.ToInt32(CurAge) + 1)
                    Cdob += 1
                    SvBonus25 = BscSA + Bonusamt + FabAmt
                    Dim Pri As Double = Math.Round((pen * SvBonus25) / 1000)
                    Dim pri1 As Double = Math.Round(SvBonus25 * pris / 1000)
                    DGV.Rows.Add(Cdob, Convert.ToInt32(CurAge), Math.Round(CInt(Fix(pri1))), Math.Round(CInt(Fix(pri1))), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(Pri))))
                Next
            Else
                ' Otherwise a single row one year after the term shows the whole maturity amount
                ' in the last column.
                CurAge = Convert.ToString(Convert.ToInt32(CurAge) + 1)
                Cdob += 1
                SvBonus25 = BscSA + Bonusamt + FabAmt
                DGV.Rows.Add(Cdob, Convert.ToInt32(CurAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(SvBonus25))))
            End If


        End If
    End Sub
#End Region
#Region "GoldilifeEndowment850"

    ''' <summary>
    ''' Takes every input from P850 form fields rather than from parameters. Each year it writes the
    ''' same row to both grids, except that column 7 (SVFullPolicy3) is filled only in DGVPen.
    ''' </summary>
    Public Shared Sub GSF_ENDOW850(ByRef DGV As DataGridView, ByRef DGVPen As DataGridView)

        Dim Sno, ExtTerm As Integer
        Dim SA, YearSA, dPremium, totPremYr As Double
        Dim ErraOfAge, sa1 As Integer : Dim AOC As String
        Dim dAge As Integer : Dim YAge As String
        Dim YearlySA As Double
        Dim YearlySABonus As Double
        Dim SVLumpsum1, SBbonus1, SVFullPolicy2, SVFullPolicy3 As Double
        Dim ChildAge As Double
        Dim dobLen As Integer = 0
        YearlySA = 0

        ErraOfAge = 0
        sa1 = 0
        ' txtAge and txtSA must parse as integers, and DOC text must hold the year at characters 7
        ' to 10, or Convert and Substring throw.
        dAge = Convert.ToInt32(P850.txtAge.Text.ToString)
        YAge = P850.txtAge.Text.ToString
        YearlySA = Math.Round(P850.xSA)
        ErraOfAge = Convert.ToInt32(P850.txtSA.Text.ToString)
        sa1 = Convert.ToInt32(P850.txtSA.Text.ToString)
        dobLen = Convert.ToInt32(P850.DOC.Text.Substring(6, 4))
        ' The opening row shows the start year and age, the SA text twice, and P850.xSA twice.
        DGV.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(Fix(ErraOfAge)), Math.Round(Fix(sa1)), Math.Round(CInt(Fix(YearlySA))), Math.Round(CInt(Fix(YearlySA))), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0))
        DGVPen.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(Fix(ErraOfAge)), Math.Round(Fix(sa1)), Math.Round(CInt(Fix(YearlySA))), Math.Round(CInt(Fix(YearlySA))), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0))
        YAge = Convert.ToString(dAge)
        ' These four values from P850 are the yearly, half-yearly, quarterly and monthly starting
        ' amounts that later fill the last four columns.
        SVLumpsum1 = P850.xYA
        SBbonus1 = P850.xHA
        SVFullPolicy2 = P850.xQA
        SVFullPolicy3 = P850.xMA

        SA = 0
        YearSA = 0

        Dim SVLumpsum6 As Double = 0
        Dim SvLumpsum75 As Double = 0
        Dim SBbonus6 As Double = 0
        Dim SBbonus16 As Double = 0
        Dim SVFullPolicy6 As Double = 0
        Dim SVFullPolicy16 As Double = 0
        Dim SVFullPolicy36 As Double = 0
        Dim SVFullPolicy316 As Double = 0

        Dim ded As Double = 0

        ExtTerm = 0
        AOC = P850.CbAnnuityType.Text.ToString
        ' For a "Deferred" annuity, ExtTerm holds the deferment years. Those years take the
        ' accumulation branch before any payout begins.
        If AOC.Equals("Deferred") Then
            ExtTerm = Convert.ToInt32(P850.txtTerm.Text.ToString)
        End If

        Sno = 0
        Dim ext As Integer = 0

        ' The age is incremented before each row, so a start age of 60 produces 40 rows ending at
        ' age 100.
        While Convert.ToInt32(YAge) < 100
            Sno += 1
            YAge = Convert.ToString(Convert.ToInt32(YAge) + 1)
            dobLen = dobLen + 1
            SA = Convert.ToInt32(P850.txtSA.Text.ToString)
            YearSA = Convert.ToInt32(P850.txtSA.Text.ToString)
            dPremium = SA * 1.1

            ' Accumulated premium grows linearly with Sno; X.TB850_Y is a shared per-thousand
            ' rate.
            totPremYr = X.TB850_Y * 0.96 * (SA / 1000) * Sno

            If ExtTerm < 1 Then
                ' Under option 6, all four payout amounts grow by a compounded 3% a year, with
                ' rounding each time. For example, 10000 becomes 10300 and then 10609.
                If P850.aopt2 = 6 Then
                    SVLumpsum6 = SVLumpsum1
                    SvLumpsum75 = SVLumpsum1 * 0.03
                    SVLumpsum1 = Math.Round(SVLumpsum6 + SvLumpsum75)
                    SBbonus6 = SBbonus1
                    SBbonus16 = (SBbonus1 * 0.03)
                    SBbonus1 = Math.Round(SBbonus6 + SBbonus16)
                    SVFullPolicy6 = SVFullPolicy2
                    SVFullPolicy16 = SVFullPolicy2 * 0.03
                    SVFullPolicy2 = Math.Round(SVFullPolicy6 + SVFullPolicy16)
                    SVFullPolicy36 = SVFullPolicy3
                    SVFullPolicy316 = (SVFullPolicy3 * 0.03)
                    SVFullPolicy3 = Math.Round(SVFullPolicy36 + SVFullPolicy316)

                End If

                ' Under option 5, the final age-100 row adds SA to each payout amount.
                If P850.aopt2 = 5 AndAlso Convert.ToInt32(YAge) = 100 Then
                    DGV.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(CInt(Fix(SA))), Math.Round(CInt(Fix(YearSA))), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(CInt(Math.Round(SVFullPolicy2 + SA))), Math.Round(CInt(Math.Round(SBbonus1 + SA))), Math.Round(CInt(Fix(Math.Round(SVLumpsum1 + SA)))))
                    DGVPen.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(CInt(Fix(SA))), Math.Round(CInt(Fix(YearSA))), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(CInt(Fix(Math.Round(SVFullPolicy3 + SA)))), Math.Round(CInt(Math.Round(SVFullPolicy2 + SA))), Math.Round(CInt(Math.Round(SBbonus1 + SA))), Math.Round(CInt(Fix(Math.Round(SVLumpsum1 + SA)))))
                Else
                    ' ext counts payout years, so YearlySABonus is the cumulative payout. ded is
                    ' fixed once, at the first payout year or at the last deferred year, and is
                    ' not recomputed after that. For example, with ded 150000, a payout of 8000
                    ' and txtSA 100000, year 3 gives 126000, which is above the 110000 floor.
                    ext = ext + 1
                    YearlySABonus = SVLumpsum1 * ext
                    If ded < 1 Then
                        ded = SA + totPremYr
                    End If

                    ' The value shown is ded minus cumulative payouts, but never below 1.1 times
                    ' the SA text.
                    ChildAge = ded - YearlySABonus : If ChildAge < dPremium Then ChildAge = dPremium

                    SA = ChildAge
                    YearSA = SA
                    DGV.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(CInt(Fix(SA))), Math.Round(CInt(Fix(YearSA))), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(CInt(SVFullPolicy2)), Math.Round(CInt(SBbonus1)), Math.Round(CInt(Fix(SVLumpsum1))))
                    DGVPen.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(CInt(Fix(SA))), Math.Round(CInt(Fix(YearSA))), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(CInt(Fix(SVFullPolicy3))), Math.Round(CInt(SVFullPolicy2)), Math.Round(CInt(SBbonus1)), Math.Round(CInt(Fix(SVLumpsum1))))
                End If
            Else
                ' During deferment, SA is reset from txtSA each year and the growing accumulated
                ' premium is added. Payout columns stay zero.
                SA = SA + totPremYr
                YearSA = SA
                ded = SA
                DGV.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(CInt(Fix(SA))), Math.Round(CInt(Fix(YearSA))), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(0), Math.Round(0), Math.Round(Fix(0)))
                DGVPen.Rows.Add(dobLen, Convert.ToInt32(YAge), Math.Round(CInt(Fix(SA))), Math.Round(CInt(Fix(YearSA))), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(Fix(0)), Math.Round(0), Math.Round(0), Math.Round(Fix(0)))
            End If
            ' ExtTerm counts down each year, and payouts start once it drops below 1. An immediate
            ' annuity starts at 0, so payouts begin in the first year.
            ExtTerm -= 1
        End While

    End Sub

#End Region

    ''' <summary>
    ''' Writes rows for ages from Age to 100 into both grids. The loop increments StartYear first
    ''' and runs while it is at most 100-Age, so Age 60 yields 41 rows.
    ''' </summary>
    Public Shared Sub GSF_ENDOW189(ByVal Age As Integer, ByVal PenNo As Integer, ByVal Maturty As Integer, ByVal DOC As String, ByVal TAX As Double, ByVal Mode As String, ByRef DGV As DataGridView, ByRef DGVPen As DataGridView)

        Dim StartYear As Integer = 0
        Dim Cdob As Integer = 0
        Dim FirstYearTaxrate, yearLen, YRB As Double
        FirstYearTaxrate = 0 : yearLen = 0 : YRB = 0
        Dim tempSVSB As Double = 0
        Dim tempSVFB As Double = 0
        Dim AliveAge As String = Nothing
        Dim ModeStr As String = Nothing
        Dim remainingYear As Integer = 100 - Age
        Dim PensionArry() As Double = Nothing
        ' Reads four amounts from the array PensionFlow returns: Bonus25 fills the last column,
        ' BWD the ninth, FabWD15 the eighth, and bonusfinal column 7 of DGVPen only.
        PensionArry = PensionFlow(Age, PenNo, Maturty)
        Dim YearBonus As Double = PensionArry(0)
        Dim Age1550 As Double = PensionArry(1)
        Dim Total1550 As Double = PensionArry(2)
        Dim Guaranteef As Double = PensionArry(3)
        Dim Bonus25 As Double = YearBonus
        Dim BWD As Double = Age1550
        Dim FabWD15 As Double = Total1550
        Dim bonusfinal As Double = Guaranteef

        Dim Bonus25Base, BWDBase, FabWD15Base, bonusfinalBase As Double
        Dim Bonus25Inc, BWDInc, FabWD15Inc, bonusfinalInc As Double
        Bonus25Base = 0 : BWDBase = 0 : FabWD15Base = 0 : bonusfinalBase = 0
        Bonus25Inc = 0 : BWDInc = 0 : FabWD15Inc = 0 : bonusfinalInc = 0

        While StartYear <= remainingYear
            StartYear = StartYear + 1
            ModeStr = Mode
            AliveAge = Convert.ToString(Age + StartYear - 1)
            Cdob = Convert.ToInt32(DOC.Substring(6, 4)) + StartYear - 1

            ' For pension option 7, from the third row onward each amount grows by a compounded 3%
            ' with rounding. The first two rows show the amounts unchanged.
            If PenNo = 7 And StartYear > 2 Then
                Bonus25Base = Bonus25
                Bonus25Inc = Bonus25 * 0.03
                Bonus25 = Math.Round(Bonus25Base + Bonus25Inc)
                PensionArry(0) = Bonus25
                BWDBase = BWD
                BWDInc = BWD * 0.03
                BWD = Math.Round(BWDBase + BWDInc)
                PensionArry(1) = Bonus25
                FabWD15Base = FabWD15
                FabWD15Inc = FabWD15 * 0.03
                FabWD15 = Math.Round(FabWD15Base + FabWD15Inc)
                PensionArry(2) = Bonus25
                bonusfinalBase = bonusfinal
                bonusfinalInc = bonusfinal * 0.03
                bonusfinal = Math.Round(bonusfinalBase + bonusfinalInc)
                PensionArry(3) = Bonus25
            End If

            yearLen = Maturty
            If PenNo = 10 Then
                yearLen = Maturty
            End If
            YRB = yearLen
            Dim Taxrate As Double = 0
            If ModeStr.Substring(0, 1).Equals("S") Then
                Taxrate = 0
            End If
            ' The first-year amount is Maturty scaled by FirstYear_Tax189 and rounded; it is zero
            ' in every later row.
            If StartYear = 1 Then
                FirstYearTaxrate = Math.Round(Maturty * Common.FirstYear_Tax189)
            Else
                FirstYearTaxrate = 0
            End If
            Dim t As Double = 0
            t = If(FirstYearTaxrate <= 100000, FirstYearTaxrate, 100000)
            tempSVSB = Math.Round((t * Taxrate) / 100)
            tempSVFB = FirstYearTaxrate - tempSVSB

            ' The grids differ in two columns: DGV shows 0 then tempSVFB, while DGVPen shows
            ' tempSVFB then bonusfinal.
            DGV.Rows.Add(Cdob, Convert.ToInt32(AliveAge), Math.Round(CInt(Fix(yearLen))), Math.Round(CInt(Fix(YRB))), Math.Round(CInt(Fix(FirstYearTaxrate))), Math.Round(Fix(0)), Math.Round(CInt(Fix(tempSVFB))), Math.Round(CInt(FabWD15)), Math.Round(CInt(BWD)), Math.Round(CInt(Fix(Bonus25))))
            DGVPen.Rows.Add(Cdob, Convert.ToInt32(AliveAge), Math.Round(CInt(Fix(yearLen))), Math.Round(CInt(Fix(YRB))), Math.Round(CInt(Fix(FirstYearTaxrate))), Math.Round(CInt(Fix(tempSVFB))), Math.Round(CInt(Fix(bonusfinal))), Math.Round(CInt(FabWD15)), Math.Round(CInt(BWD)), Math.Round(CInt(Fix(Bonus25))))
        End While

    End Sub

End Class
