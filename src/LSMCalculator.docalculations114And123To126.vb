' Computes surrender, loan and maturity values for a policy and writes them back for display, with
' one routine for plan 114 and one for plans 123 to 126. Each routine turns xDOC and xFUP into
' month counts and checks that the paid months fit the payment mode. It then derives the vested
' bonus, basic surrender value, SV, LV and a maturity value in shared form fields such as
' StatusCode, FUPmm, DOCmm, VestedBonus and SVrate. FindSVrate, FindPaidUpFactorMB and FindFAB are
' called just before SVrate, PaidUpFactorMB and FABrate are read. A closing loop then picks one
' outcome: store the figures through DoUpdatePolmasWithvalues and ShowData, store zeros, or move
' focus to txtDOC or txtPolTerm.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Mid offsets read xDOC as day, month and year at positions 1, 4 and 7, and xFUP as month
    ''' and year at positions 1 and 4. The basic surrender value is the share of premiums paid, plus
    ''' a bonus of 100 per thousand of xSA for each whole paid year.
    ''' </summary>
    Private Sub docalculations114(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim PaidUpExecuted As Boolean = False
        Dim IsPaidUp As Boolean = False
        Dim IsCertainDurationExceeded As Boolean = False
        Dim BasicVB As Double
        Dim BasicSurrenderValue As Double = 0.0
        Dim MaturityValue As Double
        Dim NoOfPaidUpYears As Integer
        Dim NoOfPayingYears As Integer
        Dim Mode As Integer
        Dim UpdatedPolTerm As Integer

        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A" 'is after April for the calculation of duration in full years.  
        Else
            AorJ = "J" 'is before April and therefore the year will be counted by calendar years. 
        End If

        ' Only status codes 21, 31, 32, 33, 41 and 42 get values; for any other code the closing
        ' loop stores these zeros, with MaturityValue still at its default of 0.
        If Not ((StatusCode = "21") Or (StatusCode = "31") Or (StatusCode = "41") Or (StatusCode = "42") Or (StatusCode = "32") Or (StatusCode = "33")) Then
            VestedBonus = 0
            BasicSurrenderValue = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            VBsavedForMaturity = 0
            Mode = 0
            ' Writing each date as month + year*12 lets a subtraction give elapsed months; DOC
            ' month 4 of one year and FUP month 4 five years later differ by 60.
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            If (xMode = "Y") Then
                Mode = 12
            ElseIf (xMode = "H") Then
                Mode = 6
            ElseIf (xMode = "Q") Then
                Mode = 3
            ElseIf (xMode = "M") Then
                Mode = 1
            End If

            ' Paid months must be a whole number of mode periods; 61 months under "H" leaves 1, so
            ' nothing below is computed and the closing loop only focuses txtDOC without storing.
            If ((FUPmm - (DOCmm)) Mod Mode = 0) Then
                IsCertainDurationExceeded = False
            Else
                IsCertainDurationExceeded = True
            End If

            If (IsCertainDurationExceeded = False) Then
                If (FUPmm - (DOCmm) >= 36) Then 'if no value at all has yet been paid on the policy (should be equivalent)
                    ' Integer division drops any incomplete year, so 42 months gives 3 years here,
                    ' as the whole-year count further down does.
                    NoOfPaidUpYears = (FUPmm - (DOCmm)) \ 12
                    ' Mode cancels out, leaving xSA times paid months over xPPT*12; 60 months,
                    ' xPPT 10 and xSA 100000 give 50000, rounded by CInt.
                    BasicSurrenderValue = CInt(((FUPmm - (DOCmm)) / Mode) * xSA / (xPPT * 12 / Mode))
                    ' For 5 paid years and xSA 100000 this is 50000. It is kept in
                    ' VBsavedForMaturity for the maturity sum below.
                    VestedBonus = (xSA * 100 * NoOfPaidUpYears) / 1000
                    VBsavedForMaturity = VestedBonus
                    BasicSurrenderValue = BasicSurrenderValue + VestedBonus

                    NoOfPayingYears = 0
                    ' Holds today's month count from txttoday, so duration runs to today rather
                    ' than to xFUP.
                    NoOfPayingYears = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = NoOfPayingYears - DOCmm

                    ' The current month is not yet complete when today's day is earlier than the
                    ' commencement day.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If

                    ' Rounds to half years: a remainder of 0 to 3 months is dropped, 4 to 8 adds
                    ' 0.5 and 9 to 11 adds a year, so 41 months gives 3.5.
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    Else
                        If DurationInMonths > 8 Then
                            DurationInYrs = DurationInYrs + 1
                        End If
                    End If

                    ' Once the duration reaches xPPT, SV and LV are not computed here and the
                    ' closing loop stores zeros.
                    IsPaidUp = DurationInYrs >= xPPT
                    If IsPaidUp = False Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPPT, DurationInYrs)
                            SV = BasicSurrenderValue * SVrate / 100
                            LV = SV * 0.9
                            ' LV is 90% of SV, cut down to a multiple of 250; SV 10100 gives 9090
                            ' and then 9000.
                            LV = LV - (LV Mod 250)
                        Else
                            BasicSurrenderValue = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If

                Else
                    BasicSurrenderValue = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If IsPaidUp = False Then
                    'This is for initial policy lapse reasons.
                    NoOfPaidUpYears = FUPmm - (DOCmm)
                    ' Whole paid years again; UpdatedPolTerm is the count of premium years still
                    ' to run.
                    NoOfPaidUpYears = NoOfPaidUpYears - (NoOfPaidUpYears Mod 12)
                    NoOfPaidUpYears = NoOfPaidUpYears / 12
                    UpdatedPolTerm = xPPT - NoOfPaidUpYears

                    MaturityValue = 0.0
                    If NoOfPaidUpYears >= 3 Then
                        BonuscurrentRate = 100.0

                        ' Bonus for the remaining years at the same rate; xPPT 10 with 5 paid
                        ' years and xSA 100000 gives 50000.
                        BasicVB = ((xSA * BonuscurrentRate * UpdatedPolTerm) / 1000)
                        FindFAB(xSA, xPPT)
                        Dim DABforMatYear As Double
                        DABforMatYear = (xSA * FABrate / 1000)
                        DABforMatYear = 0.0
                        ' With the figures above, MaturityValue = 100000 + 0 + 50000 + 50000 =
                        ' 200000.
                        MaturityValue = xSA + DABforMatYear + VBsavedForMaturity + BasicVB
                    Else
                        MaturityValue = 0
                    End If

                End If
            End If
        End If

        ' Runs once for stored results. In the paid-up case it runs a second pass, after zeroing,
        ' so that the zeros are stored.
        Do
            If IsPaidUp = False Then
                If PaidUpExecuted = True OrElse IsCertainDurationExceeded = False Then
                    PaidUpExecuted = False
                    Call DoUpdatePolmasWithvalues(xPol, VestedBonus, BasicSurrenderValue, SV, LV, MaturityValue)
                    Call ShowData(xPol)
                End If
                ' Runs at most twice: with the mode flag set, it clears the flag and focuses
                ' txtDOC, and the next pass exits, so every path reaching here ends the Sub.
                Do
                    If IsCertainDurationExceeded = True Then
                        IsCertainDurationExceeded = False
                        Me.txtDOC.Focus()
                    Else
                        Exit Sub
                    End If
                Loop
            End If
            ' Paid-up case: fields are zeroed and focus moves to txtPolTerm. PaidUpExecuted makes
            ' the next pass store zeros; MaturityValue is still 0 because the maturity block was
            ' skipped.
            IsPaidUp = False
            Me.txtPolTerm.Focus()
            BasicSurrenderValue = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            PaidUpExecuted = True
        Loop While PaidUpExecuted = True
    End Sub
    ''' <summary>
    ''' Differs from docalculations114 in several ways. The bonus is 70 per thousand of xSA per
    ''' whole year and is set before the mode check. The basic value comes from a paid-up factor, SV
    ''' is keyed on xPolTerm, and extra branches handle an expired term, loan eligibility and a
    ''' paid-up state.
    ''' </summary>
    Private Sub docalculations123To126(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim PaidUpExecuted As Boolean = False
        Dim IsPaidUp As Boolean = False
        Dim IsCertainDurationExceeded As Boolean = False
        Dim PolicyTermIsUpdated As Boolean = False

        Dim MaturityValue As Double
        Dim BasicSurrenderValue As Double = 0.0
        Dim NoOfPaidUpYears As Integer
        Dim TotNoOfPaidUpYears As Integer
        Dim NoOfPayingYears As Integer

        Dim Mode As Integer
        Dim UpdatedPolTerm As Integer

        Dim AbleToTakeLoan As Boolean

        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A" 'is after April for the calculation of duration in full years.  
        Else
            AorJ = "J" 'is before April and therefore the year will be counted by calendar years. 
        End If


        If Not ((StatusCode = "21") Or (StatusCode = "31") Or (StatusCode = "41") Or (StatusCode = "42") Or (StatusCode = "32") Or (StatusCode = "33")) Then
            VestedBonus = 0
            BasicSurrenderValue = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            ' A leading "0" is dropped and the next two characters are kept; the result goes to
            ' FindPaidUpFactorMB and is compared numerically below.
            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If

            Mode = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            Dim TotMonths As Integer = 0
            TotMonths = FUPmm - DOCmm
            TotMonths = TotMonths - (TotMonths Mod 12)

            TotNoOfPaidUpYears = 0
            TotNoOfPaidUpYears = TotMonths / 12
            ' For 5 whole years and xSA 100000 this gives 35000. The value is set even when the
            ' mode check below fails.
            VestedBonus = (70 * (TotNoOfPaidUpYears * xSA)) / 1000

            VBsavedForMaturity = VestedBonus

            If (xMode = "Y") Then
                Mode = 12
            ElseIf (xMode = "H") Then
                Mode = 6
            ElseIf (xMode = "Q") Then
                Mode = 3
            ElseIf (xMode = "M") Then
                Mode = 1
            End If

            If ((FUPmm - (DOCmm)) Mod Mode = 0) Then
                IsCertainDurationExceeded = False
            Else
                IsCertainDurationExceeded = True
            End If

            If (IsCertainDurationExceeded = False) Then
                If (FUPmm - (DOCmm) >= 36) Then 'if no value at all has yet been paid on the policy (should be equivalent)
                    NoOfPaidUpYears = FUPmm - (DOCmm)
                    NoOfPaidUpYears = (NoOfPaidUpYears - (NoOfPaidUpYears Mod 12)) / 12

                    ' PaidUpFactorMB is read as a per-thousand factor on xSA, and the vested bonus
                    ' is added to the result.
                    FindPaidUpFactorMB(xPlanCode, NoOfPaidUpYears)
                    BasicSurrenderValue = ((xSA * PaidUpFactorMB) / 1000)
                    BasicSurrenderValue = (BasicSurrenderValue) + VestedBonus

                    NoOfPayingYears = 0
                    NoOfPayingYears = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = NoOfPayingYears - DOCmm

                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If

                    ' True when the policy term's end month falls before today's month; SV and
                    ' maturity are then skipped and the closing loop stores zeros.
                    PolicyTermIsUpdated = (DOCmm + (xPolTerm * 12)) < NoOfPayingYears

                    If PolicyTermIsUpdated = False Then
                        DurationInMonths = DURATIONmm Mod 12
                        DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                        If DurationInMonths > 3 And DurationInMonths < 9 Then
                            DurationInYrs = DurationInYrs + 0.5
                        Else
                            If DurationInMonths > 8 Then
                                DurationInYrs = DurationInYrs + 1
                            End If
                        End If

                        If DurationInYrs >= 3 Then
                            ' Keyed on xPolTerm, where docalculations114 uses the premium-paying
                            ' term.
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = BasicSurrenderValue * SVrate / 100
                            LV = SV * 0.9
                            LV = LV - (LV Mod 250)
                        Else
                            BasicSurrenderValue = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If

                    End If
                Else
                    BasicSurrenderValue = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If PolicyTermIsUpdated = False Then
                    'This is for initial policy lapse reasons.
                    NoOfPaidUpYears = FUPmm - (DOCmm)
                    NoOfPaidUpYears = NoOfPaidUpYears - (NoOfPaidUpYears Mod 12)
                    NoOfPaidUpYears = NoOfPaidUpYears / 12
                    UpdatedPolTerm = xPolTerm - NoOfPaidUpYears


                    MaturityValue = 0.0
                    Dim yNowDate As Date = Today
                    Dim yNowMonths As Integer
                    ' Uses only the current year times 12, with no month, so FUPmm < yNowMonths -
                    ' 6 holds only when xFUP falls before month 6 of the previous calendar year.
                    yNowMonths = yNowDate.Year * 12

                    Dim BasicVBaftMat As Double
                    Dim FABatMat As Double

                    If NoOfPaidUpYears >= 3 Then
                        ' With at least 3 paid years, such an old xFUP sets AbleToTakeLoan; with
                        ' fewer years it sets IsPaidUp. Otherwise AbleToTakeLoan keeps its default
                        ' of False.
                        AbleToTakeLoan = (FUPmm < yNowMonths - 6)
                    Else
                        IsPaidUp = (FUPmm < yNowMonths - 6)
                    End If

                    If IsPaidUp = False Then
                        If AbleToTakeLoan = False Then
                            BonuscurrentRate = 70
                            BasicVBaftMat = ((xSA * BonuscurrentRate * UpdatedPolTerm) / 1000)

                            FABrate = 0.0
                            ' The FAB rate is per thousand of xSA: 30 for plan 124, 45 for 125, 25
                            ' for 126 and 0 otherwise.
                            If (xPlanCode = 124) Then
                                FABrate = 30
                            ElseIf (xPlanCode = 125) Then
                                FABrate = 45
                            ElseIf (xPlanCode = 126) Then
                                FABrate = 25
                            End If

                            FABatMat = ((xSA * FABrate) / 1000)

                            ' The guaranteed share of xSA is 40% for plans 125 and 126, 50% for
                            ' 124 and 60% otherwise. Plan 124 with xSA 100000, 5 paid years and
                            ' term 15 gives 50000 + 3000 + 35000 + 70000 = 158000.
                            If (xPlanCode = 126) Then
                                MaturityValue = ((xSA * 0.4) + FABatMat) + VBsavedForMaturity + BasicVBaftMat
                            ElseIf Not (xPlanCode = 125) Then
                                If Not (xPlanCode = 124) Then
                                    MaturityValue = ((xSA * 0.6) + FABatMat) + VBsavedForMaturity + BasicVBaftMat
                                Else
                                    MaturityValue = ((xSA * 0.5) + FABatMat) + VBsavedForMaturity + BasicVBaftMat
                                End If
                            Else
                                MaturityValue = ((xSA * 0.4) + FABatMat) + VBsavedForMaturity + BasicVBaftMat
                            End If
                        End If
                    End If
                End If

            End If

        End If

        ' Checks IsPaidUp, then AbleToTakeLoan, then PolicyTermIsUpdated. Each outer branch resets
        ' its flag and loops back until the innermost path stores or skips and exits.
        Do
            If IsPaidUp = False Then
                Do
                    If AbleToTakeLoan = False Then
                        Do
                            If PolicyTermIsUpdated = False Then
                                If PaidUpExecuted = True OrElse IsCertainDurationExceeded = False Then
                                    PaidUpExecuted = False
                                    Call DoUpdatePolmasWithvalues(xPol, VestedBonus, BasicSurrenderValue, SV, LV, MaturityValue)
                                    Call ShowData(xPol)
                                End If
                                Do
                                    If IsCertainDurationExceeded = True Then
                                        IsCertainDurationExceeded = False
                                        Me.txtDOC.Focus()
                                    Else
                                        Exit Sub
                                    End If
                                Loop
                            End If
                            PolicyTermIsUpdated = False
                            Me.txtPolTerm.Focus()
                            BasicSurrenderValue = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                            MV = 0
                            PaidUpExecuted = True
                        Loop While PaidUpExecuted = True
                    End If
                    ' Loan case: AbleToTakeLoan is only set when the term is not updated, so the
                    ' repeat reaches the store path with MaturityValue equal to the basic
                    ' surrender value.
                    AbleToTakeLoan = False
                    MaturityValue = BasicSurrenderValue
                    PaidUpExecuted = True
                Loop While PaidUpExecuted = True
            End If
            ' IsPaidUp is only set with fewer than 3 paid years, that is under 36 months, where
            ' the values were already zeroed. The next pass stores them with MaturityValue 0.
            IsPaidUp = False
            MaturityValue = 0
            PaidUpExecuted = True
        Loop While PaidUpExecuted = True
    End Sub
End Class
