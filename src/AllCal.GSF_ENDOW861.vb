' Builds a year-by-year benefit illustration for an endowment plan and appends it as rows to a
' DataGridView. GSF_ENDOW861 first collects optional rider premiums from Common. It then loops
' once per policy year, working out the cover amounts, the premium with its tax factor, tax
' relief, surrender values and a loan figure, and adds one row for each year. After the loop it
' adds the closing rows: a pension conversion handed to PensionFlow2, one row per
' settlement-option instalment, or a single maturity amount. GetMat861 supplies the maturity
' amount to all three paths, and the shared X.TP_Option and X.ConvertToPension steer the loop and
' the closing rows.
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Partial Public Class AllCal

    ''' <summary>
    ''' Each row added to DGV has ten columns: year, age, two benefit amounts, premium with tax
    ''' factor, tax relief, net premium, surrender value, loan amount, and a last column that only
    ''' the closing rows fill. Mode is read by its first letter: Y, S, H, Q, M or E.
    ''' </summary>
    Public Shared Sub GSF_ENDOW861(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, _
                       ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView, ByVal Opta As Integer)
        ' Stored on the shared X so that the multiplier choice inside the loop reads it from
        ' there; the value stays set after this call returns.
        X.TP_Option = Opta
        Dim BonusRate, LoanRate As String
        Dim xSurValue, SurValRate As Double()
        Dim TabF2, RiskPrem, VarTabF2, CIPrem, AllRiskPrem, Allcipre As Double
        Dim AdminChargeRate, AdminChg, AdminChgPerc, MortChargeRate, MortChg As Double

        GetGSVF(Convert.ToString(Plan), Convert.ToString(Term))
        LoanRate = GetLaonRate(Convert.ToString(Plan), Convert.ToString(Term))
        BonusRate = GetBonusRate(Convert.ToString(Plan), Convert.ToString(Term), Convert.ToString(PPT))
        ' Equals is case-sensitive, so only exactly "Yes" swaps in the caller's Bonus, both here
        ' and for RevBon inside the loop.
        If BonusChange.Equals("Yes") Then
            BonusRate = Convert.ToString(Bonus)
        End If

        Dim NewSA, FRB, TabR, RevBon, TabVarBonus, TAxCalc As Double
        Dim TAxPerc, TAxChg, TAxRelife, Days, BR As Double
        Dim Amonth As Integer
        Dim AmonthIn As Integer
        Dim ReviseAge, AdminYN, PayMode As String
        Dim TabB As Double
        Dim OveraLL As Double
        Dim CummTot, NewTabVarBnous, CIAcc, TabR2Acc As Double
        Dim Premium1, SI, SIAcc As Double
        Dim Perc, SVFac, SVofPrm, SVPrmRate, SVBonusRate As Double
        Dim AccPre, tempAPre, RevAmt As Double
        Dim MAT As Double
        Dim TRPremUnit, TRPrem, RiskPremUnit, TRPremSD As Double
        Dim yy As Integer

        OveraLL = 0
        TRPremUnit = 0
        BR = 0
        Amonth = 0
        AdminYN = Nothing
        yy = 0
        FRB = 0
        RevBon = 0
        TabB = 0
        AdminChg = 0 : AdminChgPerc = 0 : MortChargeRate = 0 : MortChg = 0
        TabF2 = 0
        CummTot = 0
        SVFac = 0
        SIAcc = 0
        MAT = 0
        NewTabVarBnous = 0
        CIAcc = 0
        TAxCalc = 0
        TAxChg = 0
        ReviseAge = Nothing
        NewSA = 0
        PayMode = Nothing
        TabR = 0
        Days = 0
        Perc = 0
        AdminChargeRate = 0
        TabVarBonus = 0
        TabR2Acc = 0

        xSurValue = {0, 0, 0, 0, 0}
        CIPrem = 0 : Allcipre = 0 : SI = 0 : AllRiskPrem = 0
        SurValRate = {0, 0, 0, 0, 0}
        TRPrem = 0 : RiskPremUnit = 0 : RiskPrem = 0 : TRPremSD = 0

        ' The rider arrays are read by fixed index, so CIRPremium must return at least five
        ' entries; element 0 of its result is not used. With a flag not exactly "YES", that
        ' rider's amounts stay zero and add nothing to the totals below.
        If CIRYes = "YES" Then
            xSurValue = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            CIPrem = xSurValue(1)
            Allcipre = xSurValue(2)
            SI = xSurValue(3)
            AllRiskPrem = xSurValue(4)
        End If

        If TRYes = "YES" Then
            SurValRate = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            TRPremUnit = SurValRate(0)
            TRPrem = SurValRate(1)
            RiskPremUnit = SurValRate(2)
            RiskPrem = SurValRate(3)
            TRPremSD = SurValRate(4)
        End If

        ' Each total pairs the term-rider and CI figures for one payment mode, in the order
        ' yearly, half-yearly, quarterly and monthly; the loop picks one of them by the mode
        ' letter.
        Dim TOPrem, TOPremUnit, TOPremUnitSD, TOPremSD As Double
        TOPrem = TRPrem + CIPrem
        TOPremUnit = RiskPremUnit + Allcipre
        TOPremUnitSD = RiskPrem + SI
        TOPremSD = TRPremSD + AllRiskPrem

        Dim AmonthPrm As Double = 0
        ' One pass per policy year, with Amonth running from 1 to Term. If Term is zero or less,
        ' no yearly rows are added and ReviseAge stays Nothing, which Convert.ToInt32 reads as 0
        ' in the closing rows.
        While Amonth < Term
            AdminYN = "Y"
            Amonth = Amonth + 1
            ' Age reached in policy year Amonth, which is the entry age in year 1.
            ReviseAge = Convert.ToString(Age + Amonth - 1)
            ' The four characters starting at index 6 of DOC are read as the start year, so DOC
            ' needs at least ten characters with digits in those places.
            yy = Convert.ToInt32(DOC.Substring(6, 4)) + Amonth - 1
            NewSA = SA
            FRB = 1.25
            RevBon = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                RevBon = Bonus
            End If
            ' Bonus accrued to date, counted per 1000 of sum assured: RevBon 50, SA 100000 and
            ' year 3 give 15000.
            TabB = Math.Round((RevBon * NewSA * Amonth / 1000))

            If AdminYN.Equals("N") Then
                AdminChargeRate = 0
            End If
            AdminChg = AdminChargeRate
            AdminChgPerc = Math.Round((NewSA * AdminChargeRate / 1000))

            MortChargeRate = 0

            MortChg = 0

            TabR = TRPremUnit
            Days = BR

            PayMode = Mode
            AmonthIn = 0

            ' An unrecognised first letter leaves AmonthIn at 0 and keeps AmonthPrm from the
            ' previous year. The rider amount is annualised here; for example, monthly uses twelve
            ' times TOPremSD.
            If PayMode.Substring(0, 1).Equals("Y") Or PayMode.Substring(0, 1).Equals("S") Then
                'Yearly and SSS
                AmonthIn = 1
                AmonthPrm = TOPrem
            ElseIf PayMode.Substring(0, 1).Equals("H") Then
                'Half yearly
                AmonthIn = 2
                AmonthPrm = TOPremUnit * 2
            ElseIf PayMode.Substring(0, 1).Equals("Q") Then
                'Quaterly
                AmonthIn = 4
                AmonthPrm = TOPremUnitSD * 4
            ElseIf PayMode.Substring(0, 1).Equals("M") Then
                'Monthly
                AmonthIn = 12
                AmonthPrm = TOPremSD * 12
            ElseIf PayMode.Substring(0, 1).Equals("E") Then
                'Monthly
                AmonthIn = 12
                AmonthPrm = TOPremSD * 12
            End If

            ' This reads TabF2 from the previous year, because TabF2 is only set on the next line.
            ' In year 1, VarTabF2 is therefore 0, and it is used only in the over-75 branch below.
            VarTabF2 = TabF2 / 1000 / AmonthIn
            If Convert.ToInt32(ReviseAge) <= 70 Then TabF2 = DAB Else TabF2 = 0

            Premium1 = Premium
            tempAPre = 0
            OveraLL = Premium
            AccPre = 0

            ' Over age 75 the instalment is reduced by VarTabF2, while AccPre and tempAPre stay 0.
            ' As a result, the premium part of the surrender value, the later CummTot and
            ' AnnulPrem all come out as 0 for those years.
            If Convert.ToInt32(ReviseAge) > 75 Then
                OveraLL = OveraLL - VarTabF2
                CummTot = Math.Round(OveraLL * AmonthIn)
            Else
                ' tempAPre is the number of instalments per year and AccPre the yearly premium.
                ' TabR2Acc is DAB per 1000 split per instalment, so DAB 100000 paid monthly gives
                ' round(100/12) = 8. A mode starting with S matches none of these branches, which
                ' leaves AccPre and tempAPre at 0.
                If PayMode.Substring(0, 1).Equals("Y") Then
                    CummTot = OveraLL
                    TabR2Acc = Math.Round(DAB * 0.001) 'Downsize
                    TabR2Acc = TabR2Acc * 1

                    AccPre = Premium
                    tempAPre = 1
                ElseIf PayMode.Substring(0, 1).Equals("H") Then
                    CummTot = OveraLL * 2
                    TabR2Acc = Math.Round(DAB * 0.001 / 2) 'Downsize
                    AccPre = Premium * 2
                    tempAPre = 2
                ElseIf PayMode.Substring(0, 1).Equals("Q") Then
                    CummTot = OveraLL * 4
                    TabR2Acc = Math.Round(DAB * 0.001 / 4) 'Downsize
                    AccPre = Premium * 4
                    tempAPre = 4
                ElseIf PayMode.Substring(0, 1).Equals("M") Then
                    CummTot = OveraLL * 12
                    TabR2Acc = Math.Round(DAB * 0.001 / 12) 'Downsize
                    AccPre = Premium * 12
                    tempAPre = 12
                ElseIf PayMode.Substring(0, 1).Equals("E") Then
                    CummTot = OveraLL * 12
                    TabR2Acc = Math.Round(DAB * 0.001 / 12) 'Downsize
                    AccPre = Premium * 12
                    tempAPre = 12
                End If
            End If


            RevAmt = 0
            ' The paid-up value counts only from year 3, and only for terms over 9. In year 5 of a
            ' 20-year term with SA 100000 and RevBon 50, 4/20 of SA is 20000, plus 20000 bonus, so
            ' RevAmt is 40000 before FindSVFactorEND's percentage. For terms of 9 or less, SVFac
            ' is not recomputed here and carries over from the previous year.
            If Term > 9 Then
                If (Amonth = 1) Or (Amonth = 2) Then
                    SVFac = 0
                Else
                    RevAmt = ((Amonth - 1) / Term) * NewSA
                    RevAmt = RevAmt + ((RevBon * NewSA * (Amonth - 1)) / 1000)

                    MAT = RevAmt
                    Perc = FindSVFactorEND(Amonth - 1, Term)
                    SVFac = Math.Round(RevAmt * Perc / 100)
                End If
            End If

            ' Both lookups return percentages, and the larger of this premium-and-bonus value and
            ' the paid-up based value becomes SVFac.
            SVPrmRate = SVofPrms814(Amonth, Term)
            SVBonusRate = SVofBonuses814(Amonth, Term)
            SVofPrm = Math.Round(((AccPre * Amonth * SVPrmRate / 100) + (TabB * SVBonusRate / 100)))

            If SVofPrm > SVFac Then
                SVFac = SVofPrm
            End If

            TabVarBonus = SVFac

            If Amonth < 4 Then
                TabVarBonus = 0
            End If

            ' Term bands set the share of TabVarBonus: under 24 gives 90%, 24 to 27 gives 80%, and
            ' 28 or above gives 70%.
            If Amonth <= 3 Then
                SVFac = 0
                SIAcc = 0
            ElseIf Term < 24 Then
                SIAcc = TabVarBonus * 0.9
            ElseIf Term > 23 And Term < 28 Then
                SIAcc = TabVarBonus * 0.8
            ElseIf Term > 27 And Term < 32 Then
                SIAcc = TabVarBonus * 0.7
            ElseIf Term > 31 Then
                SIAcc = TabVarBonus * 0.7
            End If


            ' Rounds down to a multiple of 250: 11110.5 leaves a remainder of 110.5 and becomes
            ' 11000.
            SIAcc = SIAcc - (SIAcc Mod 250)

            ' Base cover is 125% of sum assured plus the rider unit, the accrued bonus and the
            ' admin amount. CIAcc adds TabF2 to this from age 18.
            NewTabVarBnous = (NewSA * FRB) + TabR + TabB + AdminChgPerc


            'COMPANY==========================================================================

            CIAcc = TabF2 + NewTabVarBnous

            'NORMAL PRemium ACCU=======================================================================

            If Convert.ToInt32(ReviseAge) < 18 Then
                CIAcc = NewTabVarBnous
            End If

            ' Equals is case-sensitive, so only exactly "No" drops the DAB amount.
            If DABYesNo.Equals("No") Then
                TabR2Acc = 0
            End If

            ' Premium1 was reset to Premium earlier in this pass, so the total does not build up
            ' across years. CummTot then becomes that total times the year's tax factor from
            ' Common, using the first-year factor only when Amonth is 1, and is scaled by
            ' tempAPre. A total that is not positive is left as computed.
            Premium1 = Premium1 + TabR2Acc + AmonthPrm 'Both DAB and Premium adding(Present year) - For street no need DAB
            CummTot = Premium1 + TabR2Acc + AmonthPrm
            If Amonth > 1 Then
                If CummTot > 0 Then
                    CummTot = Math.Round((Premium1 * Common.RestYear_Tax)) * tempAPre
                End If
            Else
                If CummTot > 0 Then
                    CummTot = Math.Round(Premium1 * Common.FirstYear_Tax) * tempAPre
                End If
            End If
            'NEW TAX BRACKET

            TAxPerc = TAX
            TAxRelife = 0

            ' Relief is capped at a base of 100000: CummTot 150000 with TAX 20 gives TAxCalc 20000
            ' and TAxChg 130000.
            If CummTot <= 100000 Then
                TAxRelife = CummTot
            Else
                TAxRelife = 100000
            End If

            TAxCalc = Math.Round((TAxRelife * TAxPerc / 100))
            TAxChg = CummTot - TAxCalc

            ' Mode is a ByVal copy, so the caller's value is unaffected. PayMode reads Mode afresh
            ' on each pass, though, so year 1 uses the caller's text and later years use the
            ' rewritten one. For example, "SSS" is treated as S in year 1 and as M from year 2 on,
            ' while an S mode without "SS" becomes "O", which matches no mode branch.
            If Mode.Contains("SS") Or Mode.Contains("NACH") Then

                Mode = "M"
            End If

            Mode = Mode.Substring(0, 1)

            If Mode.Equals("S") Then Mode = "O"
            'For 5*****Pay GSV (1st Year NIL- From SECOND YEAR ONLY GSV AND SSV)
            'GSV and SSV not written in this formula

            If PPT = 5 Then
                If Amonth = 1 Then
                    TabVarBonus = 0
                    SIAcc = 0
                End If
            End If
            Dim AnnulPrem As Double

            ' Yearly premium, taken from the instalment including rider amounts. Each branch below
            ' sets TabVarBonus and SIAcc from it, and these are the values written to the row.
            AnnulPrem = tempAPre * Premium1

            ' Single premium: the value is 75% of AnnulPrem in year 1 and 90% after that, with the
            ' loan figure at 90% of the value.
            If PPT = 1 Then
                If Amonth = 1 Then
                    TabVarBonus = Math.Round(AnnulPrem * 0.75)
                    SIAcc = TabVarBonus * 0.9


                Else
                    TabVarBonus = Math.Round(AnnulPrem * 0.9)
                    SIAcc = TabVarBonus * 0.9
                End If

            Else


                ' Premiums count for at most five years, so year 3 uses 3 × AnnulPrem and year 8
                ' uses 5 × AnnulPrem. GSV861's result multiplies the amount directly rather than
                ' as a percentage.
                If Amonth < 6 Then


                    Dim GSV As Double

                    GSV = GSV861(Term, Amonth)
                    Dim AmLoop As Double

                    AmLoop = Math.Round(AnnulPrem * Amonth)

                    TabVarBonus = Math.Round(AmLoop * GSV)


                    SIAcc = TabVarBonus * 0.9


                Else
                    Dim GSV As Double

                    GSV = GSV861(Term, Amonth)
                    Dim AmLoop5 As Double

                    AmLoop5 = Math.Round(AnnulPrem * 5)

                    TabVarBonus = Math.Round(AmLoop5 * GSV)


                    SIAcc = TabVarBonus * 0.9

                End If
            End If


            ' Options 1 and 3 give ten times the yearly premium, option 2 gives 1.25 times and
            ' option 4 gives seven times. Any other value keeps the base cover worked out earlier
            ' in this pass.
            If X.TP_Option = 1 Then
                NewTabVarBnous = AnnulPrem * 10
            End If

            If X.TP_Option = 2 Then
                NewTabVarBnous = AnnulPrem * 1.25
            End If
            If X.TP_Option = 3 Then
                NewTabVarBnous = AnnulPrem * 10
            End If
            If X.TP_Option = 4 Then
                NewTabVarBnous = AnnulPrem * 7
            End If


            ' TabR is added on top of the chosen amount, and CIAcc adds TabR again together with
            ' TabF2.
            NewTabVarBnous = Math.Round(NewTabVarBnous + TabR)
            CIAcc = Math.Round(NewTabVarBnous + TabR + TabF2)

            ' Under 18, CIAcc equals NewTabVarBnous. The row values below are truncated toward
            ' zero by Fix and converted by CInt, which throws OverflowException for amounts beyond
            ' the Integer range.
            If Convert.ToInt32(ReviseAge) < 18 Then
                CIAcc = NewTabVarBnous
            End If
            '====================================================================================================
            DGV.Rows.Add(yy, Convert.ToInt32(ReviseAge), Math.Round(CInt(Fix(NewTabVarBnous))), Math.Round(CInt(Fix(CIAcc))), Math.Round(CInt(Fix(CummTot))), Math.Round(CInt(Fix(TAxCalc))), Math.Round(CInt(Fix(TAxChg))), Math.Round(CInt(Fix(SVFac))), Math.Round(CInt(Fix(SIAcc))), Math.Round(0))
            '====================================================================================================

        End While

        ' The closing rows start one year and one age after the last policy year. For pension
        ' conversion, Pensionamt1 is the PensionRet818 percentage of MAT, shown in the last
        ' column. The remainder, divided by FirstYear_Tax189, becomes the amount passed to
        ' PensionFlow2 together with the current age and year.
        If X.ConvertToPension.Equals("YES") Then
            'PENSION AMOUNT ALLOTED AND FLOW DONE HERE


            ReviseAge = Convert.ToString(Convert.ToInt32(ReviseAge) + 1)
            yy = yy + 1
            MAT = GetMat861(Term, NewSA, BonusChange, Bonus)
            Dim PenssionAmt As Integer = 0
            Dim Pensionamt1 As Integer
            Pensionamt1 = Math.Round(MAT * Common.PensionRet818 / 100)
            PenssionAmt = Math.Round((MAT - Pensionamt1) / Common.FirstYear_Tax189)
            '====================================================================================================
            DGV.Rows.Add(yy, Convert.ToInt32(ReviseAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(Fix(Pensionamt1)))
            '====================================================================================================

            'PENSION AMOUNT FLOW 
            PensionFlow2(PenssionAmt, ReviseAge, yy, Common.pensionNo, DGV)

        Else
            ' With more than one settlement option, SO rows follow, one per instalment p, each
            ' using the two rates per 1000 of MAT from SettlementOption. The second rate fills
            ' both benefit columns and the first fills the last column. MAT is recomputed with the
            ' same arguments on each pass, so it does not change between rows.
            If SO > 1 Then


                Dim AccPensionMnt1, AccPensionMnt2 As Double
                AccPensionMnt1 = 0 : AccPensionMnt2 = 0
                Dim Pentotalamt1, Pentotalamt2 As Double
                For p = 1 To SO

                    Dim pSettle As Double()
                    pSettle = SettlementOption(SO, p)
                    AccPensionMnt1 = pSettle(0)
                    AccPensionMnt2 = pSettle(1)

                    ReviseAge = Convert.ToString(Convert.ToInt32(ReviseAge) + 1)
                    yy = yy + 1
                    MAT = GetMat861(Term, NewSA, BonusChange, Bonus)
                    Pentotalamt1 = Math.Round(AccPensionMnt1 * MAT / 1000)
                    Pentotalamt2 = Math.Round((MAT * AccPensionMnt2) / 1000)
                    '====================================================================================================
                    DGV.Rows.Add(yy, Convert.ToInt32(ReviseAge), Math.Round(CInt(Fix(Pentotalamt2))), Math.Round(CInt(Fix(Pentotalamt2))), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(Pentotalamt1))))
                    '====================================================================================================

                Next
            Else
                ' Otherwise a single row holds MAT in the last column.
                ReviseAge = Convert.ToString(Convert.ToInt32(ReviseAge) + 1)
                yy = yy + 1
                MAT = GetMat861(Term, NewSA, BonusChange, Bonus)
                '====================================================================================================
                DGV.Rows.Add(yy, Convert.ToInt32(ReviseAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(MAT))))
                '====================================================================================================
            End If
        End If


    End Sub

    ''' <summary>
    ''' The maturity amount is the sum assured plus LTY per 1000 of it. LTY comes from the table for
    ''' terms 10 to 25 and is 0 for any other term. Term 20 with xSA 100000 adds 36000, giving
    ''' 136000.
    ''' </summary>
    Public Shared Function GetMat861(ByVal Term As Integer, ByVal xSA As Double, ByVal LtyChange As String, ByVal Ltys As String) As Double

        Dim LTY As Double = 0
        Dim REPB, MatAmt As Double
        If Term = 10 Then
            LTY = 120
        End If

        If Term = 11 Then
            LTY = 140
        End If
        If Term = 12 Then
            LTY = 160
        End If
        If Term = 13 Then
            LTY = 180
        End If
        If Term = 14 Then
            LTY = 200
        End If
        If Term = 15 Then
            LTY = 225
        End If
        If Term = 16 Then
            LTY = 250
        End If
        If Term = 17 Then
            LTY = 275
        End If
        If Term = 18 Then
            LTY = 300
        End If
        If Term = 19 Then
            LTY = 330
        End If
        If Term = 20 Then
            LTY = 360
        End If
        If Term = 21 Then
            LTY = 390
        End If
        If Term = 22 Then
            LTY = 430
        End If
        If Term = 23 Then
            LTY = 470
        End If
        If Term = 24 Then
            LTY = 510
        End If
        If Term = 25 Then
            LTY = 560
        End If

        ' Only exactly "YES" replaces LTY, because Equals is case-sensitive, whereas the yearly
        ' loop tests BonusChange for "Yes". Ltys is converted from text to Double, so non-numeric
        ' text throws InvalidCastException.
        If LtyChange.Equals("YES") Then
            LTY = Ltys
        End If

        REPB = Math.Round((xSA / 1000 * LTY))
        MatAmt = xSA + REPB
        Return MatAmt

    End Function

End Class
