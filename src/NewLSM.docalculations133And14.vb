' Computes a policy's value figures for plan 133 and for a fixed group of plan codes, and writes
' them into txtVB, txtPV, txtSV, txtLV and txtMatValue. Both methods turn xDOC (positions 1–2, 4–5
' and 7–10 as day, month and year) and xFUP (month, then year from position 4) into month counts.
' From these they derive a paid-up figure from the share of installments paid, add vestedbonus
' read after a bonus-table call, and take SV, LV and MV from lookups that fill shared fields
' (svRATE, BonuscurrentRate, FABrate). The calculation pass only sets flags (Goback, OverDue,
' Maturity, SP or Quit1). A GoTo-driven section then clears each flag, resets the figures it calls
' for, shows any message and writes the boxes, with goback1 marking the repeat pass. The bonus
' call must run before VBsavedForMaturity is copied, since the copy reads vestedbonus straight
' after it.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations133(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        ' The calculation section sets Goback, OverDue, Maturity and SP, and the labelled section
        ' at the end consumes them; goback1 marks a repeat pass whose flag was already handled, so
        ' the boxes are written anyway.
        Dim Goback As Boolean = False
        Dim OverDue As Boolean = False
        Dim Maturity As Boolean = False
        Dim goback1 As Boolean = False
        Dim SP As Boolean = False
        Dim pMaturityValue As Double = 0
        Dim FABvalue As Double

        ' DOC months 4 to 12 set AorJ to "A" and months 1 to 3 set it to "J"; the value is passed
        ' to the bonus-table call.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        Dim PolYears As Integer = 0

        ' Status "Others" skips all calculation and zeroes every figure in the Else branch.
        If CmbStatusCode.Text <> "Others" Then
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            ' vestedbonus is saved here because the under-36-months branch below zeroes it while
            ' MV still adds the saved figure.
            CalBonusFromTable133(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = vestedbonus

            PolYears = 0
            Dim xFup1 As Integer = 0
            ' Month counts are month plus year times 12, so the difference is whole months between
            ' DOC and FUP, e.g. the same month five years apart differs by 60.
            xFup1 = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            Dim xDoc1 As Integer = 0
            xDoc1 = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            ' PolYears is months per installment: 12, 6, 3, 1 and 1 for mode letters Y, H, Q, M
            ' and S.
            If Mid(xMode, 1, 1) = "Y" Then
                PolYears = 12
            ElseIf Mid(xMode, 1, 1) = "H" Then
                PolYears = 6
            ElseIf Mid(xMode, 1, 1) = "Q" Then
                PolYears = 3
            ElseIf Mid(xMode, 1, 1) = "M" Then
                PolYears = 1
            ElseIf Mid(xMode, 1, 1) = "S" Then
                PolYears = 1
            End If

            ' SP is True when the elapsed months are not a whole number of installments, e.g. 7
            ' months in H mode leaves 1; that case computes nothing and later shows the DOC/FUP
            ' error.
            SP = (xFup1 - xDoc1) Mod (PolYears) <> 0
            If SP = False Then
                If xFup1 - xDoc1 >= 36 Then
                    ' Installments paid over installments due in xPPT years, times xSA; PolYears
                    ' cancels, so 60 months, xSA 100000 and xPPT 20 give 100000*60/240 = 25000
                    ' before the bonus is added.
                    pMaturityValue = CInt((((xFup1 - xDoc1) / PolYears) * xSA) / (xPPT * 12 / PolYears))
                    pMaturityValue += vestedbonus

                    Dim TodayMM As Integer = 0
                    TodayMM = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12

                    m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
                    ' TodayTerm is the number of whole months since DOC, one less when today's day
                    ' of month is before the DOC day.
                    Dim TodayTerm As Double = TodayMM - m.docMM
                    'Check Anniversary of Birthday/DOC
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then TodayTerm -= 1

                    ' Completed years, plus a half when 4 to 8 months remain or a full year when 9
                    ' to 11 remain; 101 months is 8 years and 5 months, so pterm is 8.5.
                    Dim tm As Double = TodayTerm Mod 12
                    Dim pterm As Double = (TodayTerm - (TodayTerm Mod 12)) / 12
                    If tm > 3 And tm < 9 Then
                        pterm += 0.5
                    ElseIf tm > 8 Then
                        pterm += 1
                    End If

                    Maturity = (pterm >= xPolTerm)
                    If Maturity = False Then
                        ' FindSVrate fills svRATE; SV is that percentage of the paid-up figure,
                        ' and LV is 90% of SV cut down to a multiple of 250, e.g. SV 10300 gives
                        ' 9270, then 9250.
                        FindSVrate(xPolTerm, pterm)
                        SV = pMaturityValue * svRATE / 100
                        LV = SV * 0.9
                        LV = LV - (LV Mod 250)

                        FindSVrate(xPolTerm, pterm)
                        SV = pMaturityValue * svRATE / 100
                        LV = SV * 0.9
                        LV = LV - (LV Mod 250)
                    End If

                Else
                    ' Below 36 elapsed months the paid-up figure, bonus, SV and LV are all zero.
                    pMaturityValue = 0
                    vestedbonus = 0
                    SV = 0 : LV = 0
                End If

                If Maturity = False Then
                    Dim GivenTotalPremiums As Integer = 0


                    ' Full years paid: elapsed months rounded down to a multiple of 12, then
                    ' divided, e.g. 62 months gives 5; the balance is xPolTerm minus that.
                    GivenTotalPremiums = xFup1 - xDoc1
                    GivenTotalPremiums = GivenTotalPremiums - GivenTotalPremiums Mod 12
                    GivenTotalPremiums /= 12
                    Dim balancepremiumpaymentterm As Integer = xPolTerm - (GivenTotalPremiums)

                    FABvalue = 0
                    Dim xtoday As Date = Today
                    ' Today's year times 12 minus 6 equals June of the previous year on the same
                    ' month scale; an earlier FUP is OverDue with 3 or more full years paid, or
                    ' Goback with fewer.
                    Dim xCurrentFiscalYear As Integer = xtoday.Year * 12

                    If GivenTotalPremiums >= 3 Then
                        OverDue = xFup1 < xCurrentFiscalYear - 6
                    Else
                        Goback = xFup1 < xCurrentFiscalYear - 6
                    End If

                    If Goback = False Then

                        If OverDue = False Then
                            ' xSA, plus xSA*FABrate/1000, plus the saved bonus, plus
                            ' BonuscurrentRate per 1000 of xSA for each remaining year; xSA
                            ' 100000, rate 45 and 10 years left add 45000.
                            FindCurrentBonusRate(133, xPolTerm, xPPT)
                            Dim bc As Double = ((xSA * BonuscurrentRate * balancepremiumpaymentterm) / 1000)

                            FindFAB(xSA, xPolTerm)
                            Dim FABamount As Double = (xSA * FABrate) / 1000

                            MV = xSA + FABamount + VBsavedForMaturity + bc
                        End If
                    End If
                End If
            End If
        Else
            vestedbonus = 0
            pMaturityValue = 0
            SV = 0 : LV = 0
            MV = 0
        End If

' Each flag below is cleared and its figures reset, goback1 is set, and control jumps back to the
' label above it, so the next pass reaches the box writes and each path shows at most one message.
CheckGoback:
        If Goback = False Then
CheckOverDue:
            If OverDue = False Then
CheckMaturity:
                If Maturity = False Then
                    ' An SP case skips the writes, leaving the boxes as they were.
                    If goback1 = True Or SP = False Then
                        goback1 = False
                        txtVB.Text = vestedbonus
                        txtPV.Text = pMaturityValue
                        txtSV.Text = SV
                        txtLV.Text = LV
                        txtMatValue.Text = MV
                    End If
CheckSP:
                    ' With SP set, the error is shown once: SP is cleared, and the jump back then
                    ' exits.
                    If SP = False Then
                        Exit Sub
                    End If
                    SP = False
                    MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                    GoTo CheckSP
                End If
                ' Matured: every figure is zeroed and control loops back, so zeros are displayed.
                Maturity = False
                MsgBox("It is the case of Maturity." & xPol, MsgBoxStyle.Information, m.strCompany)
                pMaturityValue = 0
                vestedbonus = 0
                SV = 0 : LV = 0
                MV = 0
                goback1 = True
                GoTo CheckMaturity
            End If
            ' OverDue: MV becomes the paid-up figure; Maturity is always False when OverDue was
            ' set, so the loop back reaches the writes.
            OverDue = False
            FABvalue = pMaturityValue
            MV = pMaturityValue
            goback1 = True
            GoTo CheckOverDue
        End If
        ' Goback: MV becomes zero; OverDue is never set together with Goback, so the next pass
        ' reaches the writes.
        Goback = False
        FABvalue = 0
        MV = 0
        goback1 = True
        GoTo CheckGoback
    End Sub
    ''' <summary>
    ''' Typed parameters: xPPT is a String and is converted when multiplied by 12.
    ''' </summary>
    Private Sub docalculations14(ByVal xPol As String, ByVal xPlanCode As String, ByVal xPolTerm As Integer, ByVal xPPT As String, ByVal xSA As Double, ByVal xMode As String, ByVal xDOC As String, ByVal xFUP As String)
        Dim Goback As Boolean = False
        Dim OverDue As Boolean = False
        Dim goback1 As Boolean = False
        Dim Quit1 As Boolean
        Dim Maturity As Boolean = False
        Quit1 = False
        ' Figures start at zero; a plan code outside the list or a DOC/FUP error exits without
        ' writing the boxes.
        vestedbonus = 0
        SV = 0 : LV = 0
        MV = 0
        Dim pMaturityValue As Double = 0

        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        Dim PolYears As Integer = 0

StartAgain:
        ' Only plan codes 14, 90 and 91 (with or without a leading zero) and 102, 103 and 814 run
        ' the calculation; a restart passes through on goback1 alone.
        If goback1 = True Or xPlanCode = "14" Or xPlanCode = "014" Or xPlanCode = "814" Or xPlanCode = "90" Or xPlanCode = "090" Or xPlanCode = "91" Or xPlanCode = "091" Or xPlanCode = "103" Or xPlanCode = "102" Then
            If goback1 = False Then
                If goback1 = False Then
                    If CmbStatusCode.Text <> "Others" Then
                        ' "014" becomes "14", while "814", "102" and "103" keep their first digit,
                        ' so the "102" check below still matches.
                        If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

                        CalBonusFromTable02(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
                        VBsavedForMaturity = vestedbonus

                        PolYears = 0
                        Dim xFup1 As Double = 0
                        xFup1 = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
                        Dim xDoc1 As Double = 0
                        xDoc1 = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

                        If Mid(xMode, 1, 1) = "Y" Then
                            PolYears = 12
                        ElseIf Mid(xMode, 1, 1) = "H" Then
                            PolYears = 6
                        ElseIf Mid(xMode, 1, 1) = "Q" Then
                            PolYears = 3
                        ElseIf Mid(xMode, 1, 1) = "M" Then
                            PolYears = 1
                        ElseIf Mid(xMode, 1, 1) = "S" Then
                            PolYears = 1
                        End If

                        ' A FUP off the installment cycle shows the error and sets Quit1, which
                        ' blocks the writes.
                        If (xFup1 - xDoc1) Mod (PolYears) = 0 Then
                            If xFup1 - xDoc1 >= 36 Then
                                pMaturityValue = CInt(((CInt(xFup1 - xDoc1) / PolYears) * xSA) / (xPPT * 12 / PolYears))
                                pMaturityValue += vestedbonus

                                Dim TodayMM As Integer = 0
                                TodayMM = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12

                                m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
                                Dim TodayTerm As Double = TodayMM - m.docMM
                                'Check Anniversary of Birthday/DOC
                                If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then TodayTerm -= 1

                                ' The policy counts as matured when DOC plus xPolTerm years falls
                                ' before today's month count; e.g. a DOC count of 1000 with a term
                                ' of 10 matures once today's count exceeds 1120. The day-of-month
                                ' adjustment does not apply here.
                                Maturity = m.docMM + (xPolTerm * 12) < TodayMM
                                If Maturity = False Then
                                    Dim tm As Double = TodayTerm Mod 12
                                    Dim pterm As Double = (TodayTerm - (TodayTerm Mod 12)) / 12
                                    If tm > 3 And tm < 9 Then
                                        pterm += 0.5
                                    ElseIf tm > 8 Then
                                        pterm += 1
                                    End If

                                    FindSVrate(xPolTerm, pterm)
                                    ' Unlike plan 133, SV and the final LV are rounded to whole
                                    ' numbers.
                                    SV = Math.Round(pMaturityValue * svRATE / 100)
                                    LV = SV * 0.9
                                    LV = Math.Round(LV - (LV Mod 250))
                                End If

                            Else
                                pMaturityValue = 0
                                vestedbonus = 0
                                SV = 0 : LV = 0
                            End If

                            If Maturity = False Then
                                Dim GivenTotalPremiums As Integer = 0


                                GivenTotalPremiums = xFup1 - xDoc1
                                GivenTotalPremiums = GivenTotalPremiums - GivenTotalPremiums Mod 12
                                GivenTotalPremiums /= 12
                                Dim balancepremiumpaymentterm As Integer = xPolTerm - (GivenTotalPremiums)

                                Dim xtoday As Date = Today
                                Dim xCurrentFiscalYear As Integer = xtoday.Year * 12

                                If GivenTotalPremiums >= 3 Then
                                    OverDue = xFup1 < xCurrentFiscalYear - 6
                                Else
                                    Goback = xFup1 < xCurrentFiscalYear - 6
                                End If

                                If Goback = False Then

                                    If OverDue = False Then
                                        If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)
                                        ' The lookup gets the plan code already stripped above,
                                        ' not the fixed 133 used by the other method.
                                        FindCurrentBonusRate(xPlanCode, xPolTerm, xPPT)
                                        Dim bc As Double = ((xSA * BonuscurrentRate * balancepremiumpaymentterm) / 1000)

                                        FindFAB(xSA, xPolTerm)
                                        Dim FABamount As Double = (xSA * FABrate) / 1000

                                        MV = xSA + FABamount + VBsavedForMaturity + bc
                                    End If
                                End If
                            End If
                        Else
                            MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                            Quit1 = True
                        End If
                    Else
                        vestedbonus = 0
                        pMaturityValue = 0
                        SV = 0 : LV = 0
                        MV = 0
                    End If
                End If
            End If

            If Goback = False Then
                If OverDue = False Then
                    ' The writes run on a first pass that is neither matured nor in error, or on
                    ' any restart.
                    If goback1 = True Or Maturity = False Then
                        If goback1 = True Or Quit1 = False Then
                            goback1 = False
                            txtVB.Text = vestedbonus
                            txtPV.Text = pMaturityValue
                            txtSV.Text = SV
                            txtLV.Text = LV
                            If xPlanCode = "102" Then
                                ' For plan 102, an agein102 result under 18 overwrites the LV just
                                ' written with 0.
                                If CInt(agein102()) < 18 Then
                                    LV = 0
                                    txtLV.Text = 0
                                End If
                            End If
                            txtMatValue.Text = MV
                        End If
                    End If
                End If
            End If
        End If

        ' Goback restarts with MV zero; the OverDue and Maturity branches below also restart, and
        ' because each clears its flag first, the second pass ends at Exit Sub.
        If Goback = True Then GoTo GobackAgain

        If OverDue = False Then
CheckMaturity:
            If Maturity = False Then
                Quit1 = False
                Exit Sub
            End If
            ' Matured: the message is shown, all figures are zeroed, and the restart displays the
            ' zeros.
            Maturity = False
            MsgBox("Policy has matured", MsgBoxStyle.Information, m.strCompany)
            pMaturityValue = 0
            vestedbonus = 0
            SV = 0 : LV = 0
            MV = 0
            goback1 = True
            GoTo StartAgain
        End If
        OverDue = False
        ' OverDue: MV is set to the paid-up figure before the restart writes the boxes.
        MV = pMaturityValue
        goback1 = True
        GoTo StartAgain

GobackAgain:
        Goback = False
        MV = 0
        goback1 = True
        GoTo StartAgain
    End Sub
End Class
