' Calculates the vested bonus, paid-up value, surrender value, loan value and a maturity-side
' value for one policy from its dates, sum assured, premium mode and payment term, and writes them
' to txtVB, txtPV, txtSV, txtLV and txtMatValue. Results move through shared fields, such as
' vestedbonus, SV, LV, MV, svRATE, BonuscurrentRate, FABrate and VBsavedForMaturity, which the
' helper calls and this routine both touch. Three nested Do loops act as a state machine. Flags
' set on one pass make the next pass skip the term checks and resume at a later stage. Normal
' completion is the Exit Sub inside the display block.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters are untyped, so the Mid/Val parsing below expects DOC as dd/mm/yyyy, FUP as a
    ''' two-digit month with the year from position 4, and the mode judged by its first letter.
    ''' </summary>
    Private Sub docalculations178(xPol, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)
        Dim monthsInForce As Integer
        Dim monthsToFup As Integer
        Dim noOfInstallments As Integer
        Dim x As Double
        Dim xDesiredPPT As Integer
        Dim xReqiredMonthlyBonus As Integer
        Dim xtempmonthsToFup As Double
        Dim dd As Double = 0
        Dim futureBonus As Double
        Dim applyvestedbonus As Boolean = False
        Dim applyInterim As Boolean = False
        Dim apply10to15 As Boolean = False
        Dim apply20to15 As Boolean = False
        Dim apply15to10 As Boolean = False
        Dim applypol10V As Boolean = False
        Dim applypol10J As Boolean = False
        Dim FollowingPolicyYear As Integer
        'added on OCT 23,2013
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' applyInterim makes the inner body run again without the term checks, and
        ' applyvestedbonus makes the outer body run again straight into the maturity step; both
        ' start False, so the first pass does full validation.
        Do
            Do
                Do
                    ' On the first pass a status of "Others" falls to the Else, where every value
                    ' is zeroed and then shown; later passes always enter because a flag is set.
                    If applyvestedbonus OrElse applyInterim OrElse CmbStatusCode.Text <> "Others" Then
                        If Not applyvestedbonus Then
                            If Not applyInterim Then
                                If Not applyInterim Then
                                    ' For payment term 6 or 1, a valid policy term of 10, 15 or 20
                                    ' only sets a flag that skips this pass's calculation, and the
                                    ' display block then re-enters the loop to calculate; an
                                    ' invalid term sets applypol10J (term 6) or apply15to10 (term
                                    ' 1).
                                    If xPPT = 6 Then
                                        applypol10V = (xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20)
                                        If Not applypol10V Then
                                            MsgBox("pol=" & xPol & "ppt =6 " & "Pol. term should be 15/20/25" & "It is =" & xPolTerm, MsgBoxStyle.Information, m.strCompany)
                                            applypol10J = True
                                        End If
                                    ElseIf (xPPT = 10 Or xPPT = 15 Or xPPT = 20) Then
                                        xPolTerm = xPPT
                                    ElseIf xPPT = 1 Then 'survival funda
                                        apply10to15 = (xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20)
                                        If Not apply10to15 Then
                                            MsgBox("Policy Term Wrong: Pol No=" & xPol, MsgBoxStyle.Information, m.strCompany)
                                            vestedbonus = 0 : dd = 0 : SV = 0 : LV = 0 : MV = 0
                                            apply15to10 = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' Each guard passes whenever a loop flag is set, so flags left from
                        ' validation never stop a re-entered pass.
                        If applyvestedbonus OrElse applyInterim OrElse Not applypol10V Then
                            If applyvestedbonus OrElse applyInterim OrElse Not apply10to15 Then
                                If applyvestedbonus OrElse applyInterim OrElse Not apply15to10 Then
                                    If applyvestedbonus OrElse applyInterim OrElse Not applypol10J Then
                                        ' This is skipped on the outer maturity pass, which reuses
                                        ' the bonus and month counts from the earlier pass.
                                        If Not applyvestedbonus Then
                                            applyInterim = False
                                            CalBonusFromTable10(xSA, xPolTerm, xDOC, xFUP, AorJ, xPolTerm)
                                            ' The vested bonus is copied here because later
                                            ' branches may zero vestedbonus while MV still needs
                                            ' it.
                                            VBsavedForMaturity = vestedbonus

                                            '==========================Calculate No of Months in Force 
                                            noOfInstallments = 0
                                            ' Both dates become month counts (month + year*12),
                                            ' and their difference is the months paid; for
                                            ' example, FUP 04/2020 and DOC 15/04/2015 give 24244 -
                                            ' 24184 = 60.
                                            monthsInForce = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
                                            monthsToFup = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                                            ' Months per premium come from the mode's first
                                            ' letter: Y 12, H 6, Q 3, M 1.
                                            If Mid(xMode, 1, 1) = "Y" Then
                                                noOfInstallments = 12
                                            ElseIf Mid(xMode, 1, 1) = "H" Then
                                                noOfInstallments = 6
                                            ElseIf Mid(xMode, 1, 1) = "Q" Then
                                                noOfInstallments = 3
                                            ElseIf Mid(xMode, 1, 1) = "M" Then
                                                noOfInstallments = 1
                                            End If
                                        End If
                                        ' Months paid must be a whole number of installments;
                                        ' otherwise a message appears and SV, LV and MV are
                                        ' zeroed, though the vested bonus and dd are still
                                        ' displayed. The outer pass bypasses this test.
                                        If applyvestedbonus OrElse (monthsInForce - monthsToFup) Mod noOfInstallments = 0 Then
                                            If Not applyvestedbonus Then
                                                ' With under 36 months paid, dd, the vested bonus,
                                                ' SV and LV are all zeroed.
                                                If (monthsInForce - monthsToFup) >= (3 * 12) Then
                                                    xDesiredPPT = xPPT * 12

                                                    If (monthsInForce - monthsToFup) <> xDesiredPPT Then
                                                        ' Paid-up value is SA scaled by months paid over
                                                        ' months payable, and the installment count cancels
                                                        ' out; for example, 60 months, SA 100000 and payment
                                                        ' term 10 give 60/120*100000 = 50000, to which the
                                                        ' vested bonus is added.
                                                        dd = CInt(((monthsInForce - monthsToFup) / noOfInstallments) * xSA / (xPPT * 12 / noOfInstallments))
                                                        dd = dd + vestedbonus
                                                        'survival benefit
                                                        Dim xcurNow As Integer = 0
                                                        ' Duration for the surrender rate runs from DOC to
                                                        ' TodayDate (also dd/mm/yyyy), not to FUP, and one
                                                        ' month is dropped when today's day is earlier than
                                                        ' the DOC day.
                                                        xcurNow = Val(Mid(TodayDate.Text, 4, 2)) + (Val(Mid(TodayDate.Text, 7, 4)) * 12)
                                                        m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
                                                        xtempmonthsToFup = xcurNow - m.docMM
                                                        If Val(Mid((Mid(TodayDate.Text, 1, 2)), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                                                            xtempmonthsToFup = xtempmonthsToFup - 1
                                                        End If
                                                        'calculated difference in months sofar../
                                                        Dim remMonths As Double 'no of months left in the insurance year.
                                                        Dim wholeYears As Double 'no of complete years after deducting remMonths
                                                        ' Duration is split into whole years and leftover
                                                        ' months and then rounded to half years: 4-8
                                                        ' leftover months add 0.5, 9-11 add 1, and 0-3 add
                                                        ' nothing; for example, 41 months is 3 years 5
                                                        ' months, giving 3.5.
                                                        remMonths = xtempmonthsToFup Mod 12
                                                        wholeYears = (xtempmonthsToFup - (xtempmonthsToFup Mod 12)) / 12

                                                        If remMonths > 3 And remMonths < 9 Then
                                                            wholeYears = wholeYears + 0.5
                                                        ElseIf remMonths > 8 Then
                                                            wholeYears = wholeYears + 1
                                                        End If
                                                        ' Surrender value needs at least 3 rounded years and
                                                        ' is dd times svRATE percent, using svRATE as it
                                                        ' stands after FindSVrate(xPPT, wholeYears).
                                                        If wholeYears >= 3 Then
                                                            FindSVrate(xPPT, wholeYears)
                                                            SV = Math.Round(dd * svRATE / 100)
                                                            LV = SV * 0.9
                                                            ' Loan value is 90% of SV rounded down to a multiple
                                                            ' of 250; for example, SV 30100 gives 27090 and then
                                                            ' 27000.
                                                            LV = LV - (LV Mod 250)
                                                        Else
                                                            dd = 0
                                                            vestedbonus = 0
                                                            SV = 0 : LV = 0
                                                        End If
                                                    Else

                                                        ' When months paid equal the whole payment term, SV
                                                        ' is fixed at 85% of SA and dd is not set, so the
                                                        ' paid-up value shown stays 0.
                                                        SV = Math.Round(xSA * 0.85)
                                                        LV = SV * 0.9
                                                        LV = LV - (LV Mod 250)
                                                    End If
                                                Else
                                                    dd = 0 : vestedbonus = 0 : SV = 0 : LV = 0
                                                End If
                                                ' Whole years paid are the months paid floored to a
                                                ' multiple of 12 and divided by 12, and
                                                ' xReqiredMonthlyBonus is the payment years still to
                                                ' come; for example, 66 months gives 5 years,
                                                ' leaving 10 on a 15-year term.
                                                FollowingPolicyYear = monthsInForce - monthsToFup
                                                FollowingPolicyYear = FollowingPolicyYear - (FollowingPolicyYear Mod 12)

                                                FollowingPolicyYear = FollowingPolicyYear / 12
                                                xReqiredMonthlyBonus = xPPT - FollowingPolicyYear
                                                x = 0
                                            End If
                                            ' Maturity value needs 3 or more years paid; otherwise
                                            ' x and MV are 0.
                                            If applyvestedbonus OrElse FollowingPolicyYear >= 3 Then
                                                If Not applyvestedbonus Then
                                                    ' Payment terms other than 10, 15 and 20 need a
                                                    ' policy term of 10, 15 or 20. A valid term sets
                                                    ' apply20to15, which ends the inner loops so the
                                                    ' outer pass computes MV; an invalid term sets
                                                    ' applypol10J, and then nothing is displayed.
                                                    If Not (xPPT = 10 Or xPPT = 15 Or xPPT = 20) Then
                                                        apply20to15 = (xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20)
                                                        If Not apply20to15 Then
                                                            MsgBox("Pl Rectifiy policy term to be 10 or 15 or 20.", MsgBoxStyle.Information, m.strCompany)
                                                            applypol10J = True
                                                        End If
                                                    Else
                                                        xPolTerm = xPPT
                                                    End If
                                                End If
                                                If applyvestedbonus OrElse Not apply20to15 Then
                                                    If applyvestedbonus OrElse Not applypol10J Then
                                                        applyvestedbonus = False

                                                        FindCurrentBonusRate(178, xPolTerm, xPolTerm)
                                                        ' Future bonus is SA times BonuscurrentRate per
                                                        ' thousand for each remaining payment year; for
                                                        ' example, SA 100000, rate 40 and 10 years give
                                                        ' 40000.
                                                        futureBonus = ((((xSA * BonuscurrentRate) * xReqiredMonthlyBonus) / 1000))
                                                        FindFAB(xSA, xPPT)
                                                        x = ((xSA * FABrate) / 1000)
                                                        ' The xSA terms cancel, so MV is the FABrate amount
                                                        ' plus the saved vested bonus plus the future bonus;
                                                        ' applyvestedbonus was cleared just before, so the
                                                        ' display block can exit.
                                                        MV = xSA + x + VBsavedForMaturity + futureBonus - xSA
                                                    End If
                                                End If
                                            Else
                                                x = 0
                                                MV = 0
                                            End If
                                        Else
                                            MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                                            SV = 0 : LV = 0 : MV = 0
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' These zeros are displayed because no flag is set on this path.
                        vestedbonus = 0 : dd = 0 : SV = 0 : LV = 0 : MV = 0
                    End If
                    ' Display and exit happen only when no pending-stage flag is set. applypol10J
                    ' suppresses the display unless apply15to10 is also set, so an invalid term
                    ' with payment term 6 shows nothing, while one with payment term 1 shows
                    ' zeros.
                    If Not apply20to15 Then
                        If Not applypol10V Then
                            If Not apply10to15 Then
                                If apply15to10 OrElse Not applypol10J Then
                                    apply15to10 = False
                                    txtVB.Text = vestedbonus
                                    txtPV.Text = dd
                                    txtSV.Text = SV
                                    txtLV.Text = LV
                                    txtMatValue.Text = MV
                                End If
                                applypol10J = False
                                Exit Sub
                            End If
                            ' For a valid payment term 1 case, the flag is cleared and the inner
                            ' loop re-enters to calculate.
                            apply10to15 = False
                            applyInterim = True
                        End If
                        ' For a valid payment term 6 case (applypol10V still set), the flag is
                        ' cleared and the inner loop re-enters to calculate.
                        If Not applyInterim Then
                            applypol10V = False
                            applyInterim = True
                        End If
                    End If
                Loop While applyInterim
            Loop While applyInterim
            ' This is reached only when apply20to15 ended the inner loops; the outer pass then
            ' skips validation and recalculation and runs only the maturity step.
            apply20to15 = False
            applyvestedbonus = True
        Loop While applyvestedbonus
    End Sub
End Class
