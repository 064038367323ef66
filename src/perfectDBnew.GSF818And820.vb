' Two shared routines fill a DataGridView with one row per policy year and then one or more
' trailing payout rows. GSF_SGL818 and GSF_MB820 run the same pattern. Each counts PerYear from 1
' to Term and derives the calendar year from DOC and the age from Age. From the sum assured, the
' bonus rate and the premium for the chosen mode it works out the accrued bonus, a loaded premium
' with tax deducted, and a surrender-style value. The bonus rate comes from m.Bonus2013 unless
' BonusChange overrides it. The two routines share no state: each keeps its running values in
' locals carried from one loop pass to the next and writes only to the grid it is given.
Partial Module perfectDBnew
    Partial Class PlanDB

        ''' <summary>
        ''' Appends Term yearly rows with ten columns each, then one payout row, or SO rows when SO
        ''' is greater than 1. DG must already have at least ten columns. AGC is declared as String,
        ''' and under loose typing it is compared and added to as a number.
        ''' </summary>
        Public Shared Sub GSF_SGL818(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, ByRef DG As DataGridView)
            Dim PrmYN As String
            Dim TempStr As Integer
            Dim TabRate As Double
            Dim TabAmt As Double
            Dim AGC As String
            Dim AB As Double
            Dim DABAmt As Double
            Dim CPrm As Double
            Dim BB As Double
            Dim SB, SVF As Double
            Dim SVFactor As Double
            Dim FabPercentage As Double
            Dim SV As Double
            Dim LoanPercentage As Double
            Dim SimpleInt As Double
            Dim CompInt As Double
            Dim PerYear As Integer
            Dim OldPrm As String
            Dim OldVPrm As Double
            Dim SBPercentage As Double
            Dim NewSV As Double
            Dim SV1 As Double
            Dim Prm1 As Double
            Dim InterestRate As Double
            Dim LoanAmtTotal As Double
            Dim LoanSV As Double
            Dim OldCPrem As Double
            Dim TotalAccumulatedPrem As Double
            Dim TempSA1 As Double
            Dim FabPercentage1 As Double
            Dim SumAssured As Double
            Dim BS1 As Double
            Dim Cnt As Integer
            Dim ModeStr As String
            Dim TaxPer As Double
            Dim s As Double
            Dim AGST As Double
            Dim NP

            Prm1 = 0
            LoanAmtTotal = 0
            InterestRate = 0
            PerYear = 0
            AB = 0
            SVF = 0
            TabAmt = 0
            TotalAccumulatedPrem = 0
            SVFactor = 0
            SBPercentage = 0
            SV = 0
            OldCPrem = 0
            OldPrm = 0

            While PerYear < Term

                PrmYN = "Y"
                PerYear = PerYear + 1

                ' Age in the current policy year: Age for year 1, Age + 1 for year 2, and so on.
                AGC = Val(Age) + PerYear - 1
                ' Reads four characters from position 7 of DOC as the starting calendar year,
                ' which fits a dd/mm/yyyy string. Val returns 0 when those characters are not
                ' numeric.
                TempStr = CInt(Val(Mid(DOC, 7, 4)) + PerYear - 1)
                SumAssured = SA
                BS1 = 1
                AB = 50
                BB = 0
                ' The table rate replaces the 50 set just above, and BonusChange = "Yes" replaces
                ' it again with the caller's Bonus.
                AB = m.Bonus2013(Term, Plan)
                If BonusChange = "Yes" Then
                    AB = Bonus
                End If
                ' Accrued bonus. Example with SumAssured 100000: year 3 gives 50*100*3 = 15000.
                ' Year 6 with AB 50 gives 50*100000*6/1000 + 5000 = 35000.
                If PerYear <= 5 Then
                    BB = 50 * Val(SumAssured) / 1000 * PerYear
                Else
                    BB = Math.Round(AB * SA * PerYear / 1000 + 50 * Val(SumAssured) / 1000)
                End If

                DABAmt = Math.Round(BB)
                ' SBPercentage is refreshed only from year 15 on. Before that it keeps its initial
                ' 0, so SB is 0.
                If PerYear >= 15 Then
                    SBPercentage = m.Fab2007(SumAssured, PerYear)
                Else
                    SVF = 0
                End If

                If PrmYN = "N" Then
                    SBPercentage = 0
                End If
                SVF = SBPercentage
                SB = Math.Round(SumAssured * SBPercentage / 1000)
                SimpleInt = 0
                CompInt = 0

                LoanSV = LoanAmtTotal
                LoanPercentage = InterestRate
                ModeStr = Mode
                Cnt = 0
                ' Number of installments per year taken from the first letter of Mode: Y and S
                ' give 1, H gives 2, Q gives 4, M and E give 12. Any other letter leaves Cnt at 0.
                If Mid(ModeStr, 1, 1) = "Y" Or Mid(ModeStr, 1, 1) = "S" Then
                    Cnt = 1
                ElseIf Mid(ModeStr, 1, 1) = "H" Then
                    Cnt = 2
                ElseIf Mid(ModeStr, 1, 1) = "Q" Then
                    Cnt = 4
                ElseIf Mid(ModeStr, 1, 1) = "M" Then
                    Cnt = 12
                ElseIf Mid(ModeStr, 1, 1) = "E" Then
                    Cnt = 12
                End If
                FabPercentage = 0
                CPrm = DAB
                TempSA1 = 0
                Prm1 = Premium
                If Not Mid(ModeStr, 1, 1) = "S" Then
                    ' Above age 70 only OldVPrm is refreshed. TempSA1 stays 0 for that year, so
                    ' the premium part of NewSV is 0, and OldCPrem keeps the previous year's
                    ' value.
                    If AGC > 70 Then
                        Prm1 = Prm1 - Cnt
                        OldVPrm = Math.Round(Prm1 * Cnt)
                    Else
                        If Mid(ModeStr, 1, 1) = "Y" Then
                            OldVPrm = Prm1
                            ' The rider charge is 0.001 of DAB per year, rounded per installment
                            ' and then multiplied back up. Example for Q: DAB 150000 gives 150/4 =
                            ' 37.5, which Math.Round sends to 38 (round half to even), so the
                            ' result is 152.
                            OldCPrem = Math.Round(Val((DAB * 0.001)))
                            OldCPrem = OldCPrem * 1
                            TempSA1 = Premium
                        ElseIf Mid(ModeStr, 1, 1) = "H" Then
                            OldVPrm = Prm1 * 2
                            OldCPrem = Math.Round(Val(DAB * 0.001) / 2)
                            OldCPrem = OldCPrem * 2
                            TempSA1 = Premium * 2
                        ElseIf Mid(ModeStr, 1, 1) = "Q" Then
                            OldVPrm = Prm1 * 4
                            OldCPrem = Math.Round(Val(DAB * 0.001) / 4)
                            OldCPrem = OldCPrem * 4
                            TempSA1 = Premium * 4
                        ElseIf Mid(ModeStr, 1, 1) = "M" Then
                            OldVPrm = Prm1 * 12
                            OldCPrem = Math.Round(Val(DAB * 0.001) / 12)
                            OldCPrem = OldCPrem * 12
                            TempSA1 = Premium * 12
                        ElseIf Mid(ModeStr, 1, 1) = "E" Then
                            OldVPrm = Prm1 * 12
                            OldCPrem = Math.Round(Val(DAB * 0.001) / 12)
                            OldCPrem = OldCPrem * 12
                            TempSA1 = Premium * 12

                        End If
                    End If
                    ' OldPrm is a String, so it holds the annual premium as text. Adding it to
                    ' OldCPrem below converts it back to a number.
                    OldPrm = OldVPrm
                Else
                    Prm1 = Prm1 * 1


                    TempSA1 = Premium * 1
                    OldVPrm = Prm1
                End If

                SV1 = 0
                NewSV = 0
                If Not Mid(ModeStr, 1, 1) = "S" Then
                    SV1 = (PerYear - 1) / Term * SumAssured
                    SV1 = SV1 + AB * SumAssured * (PerYear - 1) / 1000


                    SV = SV1

                    ' Surrender factor for the years already completed. The minimum value,
                    ' PerYear*SVFactor/100, is forced to 0 for the first two years.
                    SVFactor = FindSVFactorEND(PerYear - 1, Val(Term))

                    FabPercentage = Math.Round(PerYear * SVFactor / 100)
                    If PerYear < 3 Then
                        FabPercentage = 0
                    End If

                    FabPercentage1 = GetSVofPremiums818(PerYear, Term)
                    Dim Bonus1 As Double = GetSVofBonus818(PerYear, Term)
                    ' Value from premiums plus value from bonus. Example: TempSA1 20000, PerYear
                    ' 5, premium percentage 50, DABAmt 30000 and bonus percentage 20 give 50000 +
                    ' 6000 = 56000.
                    NewSV = Math.Round(TempSA1 * PerYear * FabPercentage1 / 100 + DABAmt * Bonus1 / 100)
                    ' No value from premiums and bonus is given for the first 2 years when Term is
                    ' under 10, or the first 3 years otherwise.
                    If Term < 10 Then
                        If PerYear < 3 Then
                            NewSV = 0
                        End If
                    Else
                        If PerYear < 4 Then
                            NewSV = 0
                        End If
                    End If
                Else
                    ' Single-premium mode. SV1 and SV set here are later overwritten, and the
                    ' value is 70% of the premium plus a loyalty part.
                    SV1 = SumAssured
                    SV1 = SV1 + AB * SumAssured * (PerYear - 1) / 1000
                    SV = PerYear
                    SVFactor = FindSVFactorEND(PerYear - 1, Val(Term))

                    FabPercentage = Math.Round(PerYear * SVFactor / 100)
                    If PerYear < 3 Then
                        FabPercentage = 0
                    End If

                    If PerYear >= 4 Then
                        NewSV = TempSA1 * 0.7
                    Else
                        NewSV = TempSA1 * 0.7
                    End If


                    ' Loyalty part: 50 per thousand of SumAssured for each completed year, scaled
                    ' by the surrender factor. Example: SumAssured 100000 in year 4 gives
                    ' 15000*SVFactor/100.
                    Dim TotalLoyaltyBonus1 As Double = 50 * SumAssured * (PerYear - 1) / 1000
                    SVFactor = FindSVFactorEND(PerYear - 1, Val(Term))
                    Dim LoyaltyBonus1 As Double = TotalLoyaltyBonus1 * SVFactor / 100
                    NewSV = Math.Round(NewSV + LoyaltyBonus1)
                End If
                ' The reported value is the larger of the minimum value and the value from
                ' premiums and bonus.
                If NewSV > FabPercentage Then
                    FabPercentage = NewSV
                End If

                SV = FabPercentage
                TabRate = 0
                ' Sum assured plus accrued bonus plus SB. LoanSV is always 0 here because
                ' LoanAmtTotal is never changed.
                TabAmt = SumAssured * BS1 + LoanSV + DABAmt + SB
                TotalAccumulatedPrem = CPrm + TabAmt

                ' Under age 18 the DAB amount is left out of the accumulated total.
                If AGC < 18 Then
                    TotalAccumulatedPrem = TabAmt
                End If
                TaxPer = TAX
                s = 0
                If DABYesNo = "No" Then
                    OldCPrem = 0
                End If
                ' A single premium is charged only in year 1, loaded by 1.03625 and taxed at 0.
                ' Every later year shows 0.
                If Mid(ModeStr, 1, 1) = "S" Then
                    TaxPer = 0
                    If PerYear > 1 Then
                        OldVPrm = 0

                    Else


                        OldVPrm = Math.Round(OldVPrm * 1.03625)

                    End If
                Else

                    If PerYear > 1 Then
                        ' Year 1 is loaded by 1.03625 and later years by 1.018125. Example: 20000
                        ' + 200 gives 20932 in year 1 and 20566 afterwards.
                        OldVPrm = Math.Round((OldPrm + OldCPrem) * 1.018125)
                    Else
                        OldVPrm = Math.Round((OldPrm + OldCPrem) * 1.03625)
                    End If

                End If

                ' Tax is worked out on at most 100000 of premium, and any excess is not taxed.
                If OldVPrm <= 100000 Then
                    s = OldVPrm
                Else
                    s = 100000
                End If
                ' NP has no declared type, so it is an Object holding the premium after tax is
                ' deducted.
                AGST = Math.Round(s * TaxPer / 100)
                NP = OldVPrm - AGST
                ' Columns in order: year, age, cover amount, cover with rider, loaded premium,
                ' tax, net premium, value, 0, 0.
                DG.Rows.Add(TempStr, AGC, TabAmt, TotalAccumulatedPrem, OldVPrm, AGST, NP, FabPercentage, TabRate, 0)
            End While

            ' The trailing rows use SB, AB and SumAssured as they stand after the final loop year.
            If SO > 1 Then

                Dim SetPercent As Double = 0
                Dim SetPercentINT As Double = 0
                For peryear1 As Integer = 1 To SO

                    Dim SettlementOptions() As Double
                    ' SettlementOption returns two rates per payout year. Index 0 feeds the last
                    ' column and index 1 feeds columns 3 and 4, both applied per thousand of
                    ' TabAmt.
                    SettlementOptions = SettlementOption(SO, peryear1)
                    SetPercent = SettlementOptions(0)
                    SetPercentINT = SettlementOptions(1)
                    AGC = AGC + 1
                    TempStr = TempStr + 1
                    Dim TotalLBonus As Double
                    ' Total bonus over the term: 50 per thousand for 5 years plus AB per thousand
                    ' for the rest. Example: SumAssured 100000, AB 50, Term 20 gives 25000 + 75000
                    ' = 100000.
                    TotalLBonus = Math.Round(50 * Val(SumAssured) / 1000 * 5 + Val(AB) * Val(SumAssured) / 1000 * (Val(Term) - 5))
                    TabAmt = SumAssured + SB + TotalLBonus
                    TabRate = Math.Round(SetPercent * (TabAmt) / 1000)



                    FabPercentage = Math.Round((TabAmt * SetPercentINT) / 1000)
                    DG.Rows.Add(TempStr, AGC, FabPercentage, FabPercentage, 0, 0, 0, 0, 0, TabRate)
                Next
            Else
                ' With SO of 0 or 1, a single row the year after the term holds the whole lump sum
                ' in the last column.
                Dim LBonus As Double
                LBonus = Math.Round(50 * Val(SumAssured) / 1000 * 5 + Val(AB) * Val(SumAssured) / 1000 * (Val(Term) - 5))
                AGC = AGC + 1
                TempStr = TempStr + 1

                TabAmt = SumAssured + SB + LBonus
                DG.Rows.Add(TempStr, AGC, 0, 0, 0, 0, 0, 0, 0, TabAmt)
            End If
        End Sub

        ''' <summary>
        ''' Appends Term yearly rows with ten columns, then one closing payout row. Unlike
        ''' GSF_SGL818, the cover is 1.25 times SumAssured, and part of the sum assured is paid in
        ''' years 6, 11 and 16.
        ''' </summary>
        Public Shared Sub GSF_MB820(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, ByRef DG As DataGridView)
            Dim PrmYN As String
            Dim TempStr As Integer
            Dim AGC As String
            Dim AB As Double
            Dim DABAmt As Double
            Dim CPrm As Double
            Dim BB As Double
            Dim SB, SVF As Double
            Dim FabPercentage As Double
            Dim LoanPercentage As Double
            Dim SimpleInt As Double
            Dim CompInt As Double
            Dim PerYear As Integer
            Dim OldPrm As Double
            Dim OldVPrm As Double
            Dim NewSV As Double
            Dim SBPercentage As Double
            Dim SV1 As Double
            Dim InterestRate As Double
            Dim LoanAmtTotal As Double
            Dim PartialWithdrawls As Double
            Dim SurrenderPercentage As Double
            Dim FAB2015 As Double
            Dim TNFAB As Double

            Dim NewSAforInsurability As Double
            Dim LoanSV As Double
            Dim OldCPrem As Double
            Dim SurrenderPercentage1 As Double
            Dim VPrmSurr, TotlabBns As Double

            Dim TotlMMab, TotlMMabAmt As Double

            Dim TotalAccumulatedPrem As Double
            Dim SumAssured As Double
            Dim BS1 As Double
            Dim Cnt As Integer
            Dim ModeStr As String
            Dim TaxPer As Double
            Dim s As Double
            Dim AGST As Double
            Dim NP As Double

            NewSV = 0
            LoanAmtTotal = 0
            InterestRate = 0
            PerYear = 0
            AB = 0
            SVF = 0
            SV1 = 0
            TotalAccumulatedPrem = 0
            FabPercentage = 0
            SBPercentage = 0
            NewSAforInsurability = 0
            OldCPrem = 0
            VPrmSurr = 0
            PartialWithdrawls = 0

            While PerYear < Term
                PrmYN = "Y"
                PerYear = PerYear + 1
                AGC = Val(Age) + PerYear - 1
                TempStr = CInt(Val(Mid(DOC, 7, 4)) + PerYear - 1)
                SumAssured = SA
                ' Cover multiplier: the yearly cover amount below is SumAssured*1.25 plus bonus
                ' and SB.
                BS1 = 1.25

                AB = m.Bonus2013(Term, Plan)
                If BonusChange = "Yes" Then
                    AB = Bonus
                End If

                ' Accrued bonus at AB per thousand of SumAssured for each year, rounded. Example:
                ' AB 50, SumAssured 100000, year 4 gives 20000.
                BB = Math.Round(AB * SumAssured * PerYear / 1000)

                If PerYear >= 15 Then
                    SBPercentage = m.FabMoneyBack(SumAssured, PerYear)
                Else
                    SVF = 0
                End If

                If PrmYN = "N" Then
                    SBPercentage = 0
                End If
                SVF = SBPercentage
                SB = Math.Round(SumAssured * SBPercentage / 1000)
                SimpleInt = 0
                CompInt = 0

                LoanSV = LoanAmtTotal
                LoanPercentage = InterestRate
                ModeStr = Mode
                Cnt = 0
                If Mid(ModeStr, 1, 1) = "Y" Or Mid(ModeStr, 1, 1) = "S" Then
                    Cnt = 1
                ElseIf Mid(ModeStr, 1, 1) = "H" Then
                    Cnt = 2
                ElseIf Mid(ModeStr, 1, 1) = "Q" Then
                    Cnt = 4
                ElseIf Mid(ModeStr, 1, 1) = "M" Then
                    Cnt = 12
                ElseIf Mid(ModeStr, 1, 1) = "E" Then
                    Cnt = 12
                End If
                ' CPrm is assigned only after this line, so DABAmt uses the previous year's CPrm,
                ' which is 0 in year 1.
                DABAmt = CPrm / 1000 / Cnt
                OldVPrm = 0
                ' The rider amount counts only while the age is 70 or less.
                If AGC <= 70 Then
                    CPrm = DAB
                Else
                    CPrm = 0
                End If
                If PerYear > Term Then
                    NewSV = 0
                    OldPrm = 0
                    If Mid(ModeStr, 1, 1) = "Y" Then
                        OldVPrm = Premium
                    ElseIf Mid(ModeStr, 1, 1) = "H" Then
                        OldVPrm = Premium * 2
                    ElseIf Mid(ModeStr, 1, 1) = "Q" Then
                        OldVPrm = Premium * 4
                    ElseIf Mid(ModeStr, 1, 1) = "M" Then
                        OldVPrm = Premium * 12
                    ElseIf Mid(ModeStr, 1, 1) = "E" Then
                        OldVPrm = Premium * 12

                    End If
                Else
                    ' Above age 70, NewSV carries the previous year's installment less DABAmt.
                    ' OldVPrm stays 0, and VPrmSurr keeps its last value.
                    If AGC > 70 Then
                        NewSV = NewSV - DABAmt
                        OldPrm = Math.Round(NewSV * Cnt)
                    Else
                        ' For each mode the annual premium is the installment times the number of
                        ' installments. The rider charge uses 0.0012 of DAB, rounded per
                        ' installment. Modes not listed leave these values unchanged.
                        If Mid(ModeStr, 1, 1) = "Y" Then
                            NewSV = Premium
                            OldPrm = NewSV
                            VPrmSurr = Premium
                            OldVPrm = Premium
                            OldCPrem = Math.Round(Val((DAB * 0.0012)) / 1)
                            OldCPrem = OldCPrem * 1
                        ElseIf Mid(ModeStr, 1, 1) = "H" Then
                            NewSV = Premium
                            OldPrm = NewSV * 2
                            VPrmSurr = Premium * 2
                            OldVPrm = Premium * 2
                            OldCPrem = Math.Round(Val(DAB * 0.0012) / 2)
                            OldCPrem = OldCPrem * 2
                        ElseIf Mid(ModeStr, 1, 1) = "Q" Then
                            NewSV = Premium
                            OldPrm = NewSV * 4
                            VPrmSurr = Premium * 4
                            OldVPrm = Premium * 4
                            OldCPrem = Math.Round(Val(DAB * 0.0012) / 4)
                            OldCPrem = OldCPrem * 4
                        ElseIf Mid(ModeStr, 1, 1) = "M" Then
                            NewSV = Premium
                            OldPrm = NewSV * 12
                            VPrmSurr = Premium * 12
                            OldVPrm = Premium * 12
                            OldCPrem = Math.Round(Val(DAB * 0.0012) / 12)
                            OldCPrem = OldCPrem * 12
                        ElseIf Mid(ModeStr, 1, 1) = "E" Then
                            NewSV = Premium
                            OldPrm = NewSV * 12
                            VPrmSurr = Premium * 12
                            OldVPrm = Premium * 12
                            OldCPrem = Math.Round(Val(DAB * 0.0012) / 12)
                            OldCPrem = OldCPrem * 12

                        End If
                    End If
                End If


                Dim FabMultiplier1, FabMultiplier2 As Double
                ' Percentages applied to premiums paid and to accrued bonus. They depend only on
                ' the policy year.
                FabMultiplier1 = GSVofPrmsPlan820(PerYear)
                FabMultiplier2 = GSVofBonusesPlan820(PerYear)
                ' VPrmSurr is reset to the annual premium on each pass before this point, so this
                ' is the total premium paid, capped at 15 years. Example: 10000 a year gives 40000
                ' in year 4 and 150000 in year 18.
                If PerYear <= 15 Then
                    VPrmSurr = VPrmSurr * PerYear
                Else
                    VPrmSurr = OldVPrm * 15
                End If
                ' Amounts already paid out are taken off: 20% of SumAssured in years 6 to 10, 40%
                ' in 11 to 15, and 60% from year 16.
                SurrenderPercentage1 = Math.Round(VPrmSurr * FabMultiplier1 / 100 + BB * FabMultiplier2 / 100)
                Dim TPerYear1 As Integer
                TPerYear1 = PerYear - 1
                TotlabBns = 0
                TotlMMab = Math.Round(AB * SumAssured * TPerYear1 / 1000)
                TotlMMabAmt = 0
                If PerYear < 6 Then
                    TotlMMabAmt = SumAssured
                ElseIf PerYear > 5 And PerYear < 11 Then
                    TotlMMabAmt = SumAssured * 0.8
                    SurrenderPercentage1 = SurrenderPercentage1 - SumAssured * 0.2
                ElseIf PerYear > 10 And PerYear < 16 Then
                    TotlMMabAmt = SumAssured * 0.6
                    SurrenderPercentage1 = SurrenderPercentage1 - SumAssured * 0.4
                ElseIf PerYear > 15 Then
                    TotlMMabAmt = SumAssured * 0.4
                    SurrenderPercentage1 = SurrenderPercentage1 - SumAssured * 0.6
                End If
                ' The remaining sum assured is spread over 15 years before year 15 and counted in
                ' full afterwards. Bonus for completed years is then added.
                TotlabBns = If(PerYear < 15, TotlMMabAmt * (PerYear - 1) / 15, TotlMMabAmt)
                TotlabBns = TotlabBns + TotlMMab

                ' FabPercentage is reused here to hold the surrender factor, not a money amount.
                FabPercentage = FindSVFactorEND(PerYear - 1, Val(Term))
                SurrenderPercentage = Math.Round(TotlabBns * FabPercentage / 100)


                NewSAforInsurability = 0


                ' The reported value is the larger of the two surrender calculations.
                If SurrenderPercentage <= SurrenderPercentage1 Then
                    NewSAforInsurability = SurrenderPercentage1
                Else
                    NewSAforInsurability = SurrenderPercentage
                End If

                ' 90% of the value, rounded down to a multiple of 250. Example: 56789*0.9 =
                ' 51110.1, and removing 110.1 leaves 51000.
                TNFAB = NewSAforInsurability * 0.9
                TNFAB = TNFAB - TNFAB Mod 250
                ' No value is shown for the first three years.
                If PerYear < 4 Then
                    NewSAforInsurability = 0
                    SurrenderPercentage = 0
                    TNFAB = 0
                End If
                ' The last column holds the 20% payment in the years it falls due, and 0 in other
                ' years.
                FAB2015 = If(PerYear = 6 Or PerYear = 11 Or PerYear = 16, SumAssured * 0.2, 0)
                PartialWithdrawls = BS1
                ' PartialWithdrawls is set but not used afterwards. SV1 is the cover amount for
                ' the year.
                SV1 = SumAssured * BS1 + LoanSV + BB + SB


                TotalAccumulatedPrem = CPrm + SV1

                TaxPer = TAX
                ' Tax is 0 for single mode, for terms under 10 years, and when SumAssured is less
                ' than ten times the annual premium.
                If Mid(ModeStr, 1, 1) = "S" Then
                    TaxPer = 0
                Else
                    If Term < 10 Then
                        TaxPer = 0
                    Else
                        If SumAssured / OldPrm < 10 Then
                            TaxPer = 0
                        End If
                    End If
                End If
                s = 0

                If DABYesNo = "No" Then
                    OldCPrem = 0
                End If

                ' Loading works as in GSF_SGL818: 1.03625 in year 1 and 1.018125 after that.
                ' Single mode charges only in year 1.
                If Mid(ModeStr, 1, 1) = "S" Then

                    If PerYear > 1 Then
                        OldPrm = 0
                    Else
                        OldPrm = Math.Round(OldPrm * 1.03625)
                    End If
                Else
                    If PerYear > 1 Then
                        OldPrm = Math.Round((OldPrm + OldCPrem) * 1.018125)
                    Else
                        OldPrm = Math.Round((OldPrm + OldCPrem) * 1.03625)
                    End If
                End If
                If OldPrm <= 100000 Then
                    s = OldPrm
                Else
                    s = 100000
                End If
                AGST = Math.Round(s * TaxPer / 100)
                NP = OldPrm - AGST
                ' Columns: year, age, cover, cover with rider, loaded premium, tax, net premium,
                ' value, 90% value rounded, part payment.
                DG.Rows.Add(TempStr, AGC, SV1, TotalAccumulatedPrem, OldPrm, AGST, NP, NewSAforInsurability, TNFAB, FAB2015)
            End While

            AGC = AGC + 1
            TempStr = TempStr + 1


            ' Closing payout: the 40% of SumAssured left after the three 20% payments, plus the
            ' final year's accrued bonus and SB.
            FAB2015 = SumAssured + BB + SB - SumAssured * 0.6

            DG.Rows.Add(TempStr, AGC, 0, 0, 0, 0, 0, 0, 0, FAB2015)
        End Sub
    End Class
End Module
