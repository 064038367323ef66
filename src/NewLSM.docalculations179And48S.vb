' Computes paid-up, surrender, loan and maturity values for two plan families from policy dates,
' mode, term and sum assured, and shows them in the form's text boxes. Both methods read dates as
' fixed-position strings and turn month and year into one month count (month + year*12), so
' subtracting two counts gives elapsed months. Results go into the class-level SV, LV, MV and
' vestedbonus fields before being copied to the text boxes, so later code sees the last values
' computed. The 48S path relies on helper calls filling FUPforBonusCal, svRATE, BonuscurrentRate
' and FABrate before each is read.
Imports System.Data.OleDb
Imports System.Data.SQLite

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations179(ByVal xPol As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object, ByVal xmodalprm As Object)
        Dim durint As Integer = 0
        Label16.Visible = True
        txtModalPremium.Visible = True

        Dim PV As Double = 0
        ' AorJ depends only on the DOC month: month 4 or later gives "A", months 1 to 3 give "J".
        If Val(Mid$(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        If CmbStatusCode.Text <> "Others" Then
            VBsavedForMaturity = vestedbonus
            Dim YearInAdvanceOrArrear As Integer = 0
            ' Month counts from FUP (month at 1, year at 4) and DOC (month at 4, year at 7); their
            ' difference is the number of months paid.
            Dim StartPolicyYear As Integer = Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12
            Dim PolicyYear As Integer = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12
            ' Months per instalment for the mode letter; any other letter leaves 0, which fails
            ' the check below and shows the error message.
            If Mid$(xMode, 1, 1) = "Y" Then
                YearInAdvanceOrArrear = 12
            ElseIf Mid$(xMode, 1, 1) = "H" Then
                YearInAdvanceOrArrear = 6
            ElseIf Mid$(xMode, 1, 1) = "Q" Then
                YearInAdvanceOrArrear = 3
            ElseIf Mid$(xMode, 1, 1) = "M" Then
                YearInAdvanceOrArrear = 1
            End If

            ' Paid months must be a whole number of instalments; values are only worked out after
            ' at least 36 months.
            If YearInAdvanceOrArrear <> 0 AndAlso (StartPolicyYear - PolicyYear) Mod YearInAdvanceOrArrear = 0 Then
                If (StartPolicyYear - PolicyYear) >= 36 Then
                    Dim PPTCompleted As Integer = StartPolicyYear - PolicyYear
                    PPTCompleted = PPTCompleted - PPTCompleted Mod 12
                    PPTCompleted = PPTCompleted / 12
                    If PPTCompleted >= 3 Then
                        ' Exact division, since the difference is a multiple of the instalment
                        ' length: 48 months monthly gives 48 instalments, so PV = 48 × modal
                        ' premium.
                        Dim IntNo As Integer = (StartPolicyYear - PolicyYear) / YearInAdvanceOrArrear
                        PV = xmodalprm * IntNo

                        Dim PolicyMonth As Integer = StartPolicyYear - PolicyYear
                        PolicyMonth = PolicyMonth - PolicyMonth Mod 12
                        PolicyMonth = PolicyMonth / 12

                        durint = 0
                        ' Bands of completed years: 0–3 give 0, 4–7 give 1, 8–11 give 2, 12–15
                        ' give 3, 16 or more give 4.
                        If PolicyMonth < 4 Then
                            durint = 0
                        ElseIf PolicyMonth > 3 And PolicyMonth < 8 Then
                            durint = 1
                        ElseIf PolicyMonth > 7 And PolicyMonth < 12 Then
                            durint = 2
                        ElseIf PolicyMonth > 11 And PolicyMonth < 16 Then
                            durint = 3
                        ElseIf PolicyMonth > 15 Then
                            durint = 4
                        End If
                        If xPolTerm <> 20 Then
                            ' Example: PV 48000, 4 years (band 1), SA 50000, term 16 gives SV =
                            ' 48000 − 7500 = 40500.
                            SV = PV - (durint * ((xSA * 15) / 100))
                        Else
                            SV = PV - (durint * ((xSA * 10) / 100))
                        End If

                        If SV <= 0 Then
                            SV = 0
                            LV = 0
                        Else
                            LV = SV * 0.9
                            ' LV is 90% of SV rounded down to a multiple of 250: 36450 becomes
                            ' 36250.
                            LV = LV - LV Mod 250
                            If LV < 0 Then
                                LV = 0
                            End If
                        End If
                    Else
                        PV = 0
                        vestedbonus = 0
                        SV = 0
                        LV = 0
                    End If
                Else
                    PV = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                End If

                Dim xSV As Double = 0
                ' Total premium over the whole term: instalments per year × modal premium × term.
                If Mid$(xMode, 1, 1) = "Y" Then
                    xSV = xmodalprm * xPolTerm
                ElseIf Mid$(xMode, 1, 1) = "H" Then
                    xSV = xmodalprm * xPolTerm * 2
                ElseIf Mid$(xMode, 1, 1) = "Q" Then
                    xSV = xmodalprm * xPolTerm * 4
                ElseIf Mid$(xMode, 1, 1) = "M" Then
                    xSV = xmodalprm * xPolTerm * 12
                End If

                ' For terms other than 12, 16 or 20, durint is 0, whatever band was worked out above.
                durint = 0
                ' The deduction at maturity uses a band fixed by term, not by the years paid.
                If xPolTerm = 12 Then
                    durint = 2
                ElseIf xPolTerm = 16 Then
                    durint = 3
                ElseIf xPolTerm = 20 Then
                    durint = 4
                End If
                If durint <> 4 Then
                    xSV = xSV - (durint * ((xSA * 15) / 100))
                Else
                    xSV = xSV - (durint * ((xSA * 10) / 100))
                End If

                Dim CurrentTVrate As Double = Val(cmbLA179.Text)
                ' Maturity adds the rate typed in cmbLA179 per 1000 of sum assured to the reduced
                ' total premium.
                MV = xSV + ((CurrentTVrate * xSA) / 1000)
            Else
                MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
            End If
        Else
            vestedbonus = 0
            PV = 0
            SV = 0
            LV = 0
            MV = 0
        End If

        ' This plan shows no vested bonus, so txtVB is always 0 here.
        txtVB.Text = 0
        txtPV.Text = PV
        txtSV.Text = SV
        txtLV.Text = LV
        txtMatValue.Text = MV
    End Sub
    Private Sub docalculations48S(ByVal xPol As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object)
        Dim xMonth As Integer
        Dim durint As Integer
        Dim PV As Double = 0
        Dim PolicyYear, ProposalYear As Integer
        Dim PolicyDuration As Double
        Dim xyy As Double
        Dim xxx As Double
        Dim LAMonth As Integer
        Dim CurrentRate As Double
        Dim CurrentBonus As Double
        Dim FABIns As Double

        If Val(Mid$(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        If CmbStatusCode.Text <> "Others" Then
            ' A plan code starting with "0" is cut to its next two characters, so "048" becomes
            ' "48".
            If Mid$(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid$(xPlanCode, 2, 2)
            End If
            ' Order matters: xFUP is replaced by FUPforBonusCal, and that replaced date feeds the
            ' bonus table lookup and the month count below.
            CalFUPforBonusCalculation(xPolTerm, xDOC)
            xFUP = FUPforBonusCal
            CalBonusFromTable03(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = vestedbonus

            PolicyYear = Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12
            ProposalYear = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12

            PV = xSA
            '********************************************************************************
            PV = PV + vestedbonus

            LAMonth = 0
            ' Elapsed months run from DOC to the date in TodayDate, less one when today's day is
            ' before the DOC day, so a partly run month is not counted.
            LAMonth = Val(Mid$(TodayDate.Text, 4, 2)) + Val(Mid$(TodayDate.Text, 7, 4)) * 12
            m.docMM = CInt(Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12)
            xxx = LAMonth - m.docMM
            If Val(Mid$(TodayDate.Text, 1, 2)) < Val(Mid$(xDOC, 1, 2)) Then
                xxx = xxx - 1
            End If
            xyy = xxx Mod 12
            PolicyDuration = (xxx - xxx Mod 12) / 12
            ' Leftover months of 4–8 add half a year and 9–11 a full year: 29 months gives 2 years
            ' plus 5 months, so a duration of 2.5.
            If xyy > 3 And xyy < 9 Then
                PolicyDuration = PolicyDuration + 0.5
            ElseIf xyy > 8 Then
                PolicyDuration = PolicyDuration + 1
            End If
            If PolicyDuration >= 1 Then
                FindSVrate(xPolTerm, PolicyDuration)
                ' The surrender rate svRATE is a percentage of PV (sum assured plus vested bonus),
                ' looked up for term and duration.
                SV = Math.Round(((PV * svRATE) / 100))
                LV = SV * 0.9
                LV = Math.Round(LV - (LV Mod 250))
            Else
                PV = 0
                vestedbonus = 0
                SV = 0
                LV = 0
            End If
            '********************************************************************************
            'For Maturity Bonus
            xMonth = PolicyYear - ProposalYear
            xMonth = xMonth - xMonth Mod 12
            xMonth = xMonth / 12
            ' durint here is the years left in the term after the whole years between DOC and the
            ' bonus FUP.
            durint = xPolTerm - xMonth

            CurrentRate = 0
            If xMonth >= 1 Then
                FindCurrentBonusRate(88, xPolTerm, xPPT)
                ' Future bonus for the remaining years: SA 100000, rate 40, 10 years left gives
                ' 40000.
                CurrentBonus = (xSA * BonuscurrentRate * durint) / 1000
                FindFAB(xSA, xPolTerm)
                FABIns = (xSA * FABrate) / 1000

                MV = Math.Round(xSA + FABIns + vestedbonus + CurrentBonus)

            Else
                CurrentRate = 0
                MV = 0
            End If
            '********************************************************************************
        Else
            vestedbonus = 0
            PV = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        txtVB.Text = vestedbonus
        txtPV.Text = PV
        txtSV.Text = SV
        txtLV.Text = LV
        ' For plan "102", LV is set to zero when agein102 returns under 18; a plan code cut to two
        ' characters above can never match.
        If xPlanCode = "102" Then
            If CInt(agein102()) < 18 Then
                LV = 0
                txtLV.Text = 0
            End If
        End If
        txtMatValue.Text = MV
    End Sub
End Class
