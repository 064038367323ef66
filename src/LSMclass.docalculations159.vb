' Computes paid-up bonus, surrender, loan and MV figures for one policy. It works from the
' policy's status, plan, term, premium-paying term, sum assured, payment mode, commencement date
' and paid-to date. Results go into shared class fields (SV, LV, MV, AorJ and the duration fields)
' rather than being returned, so a caller reads them after the call and must set TodaySt
' beforehand. Control moves through labels. Unlisted statuses jump straight to LblForward. A
' duration at or past the premium-paying term zeroes every output before looping back to
' LblForward to set MV and exit.
Partial Public Class LSMclass



    Public Shared Sub docalculations159(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        ''''''''''''''''''Hiperstat ??'''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''VARIABLES and CONSTANTS''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''
        Dim VestedBonuses As Double = 0
        Dim Paid_up_BONUSES As Double
        Dim Bonus_Rev_Int_Rate As Double
        Dim FUP As Boolean
        Dim PremsPaid As Integer
        Dim AllPremsPaid As Boolean
        Dim ModeMonths As Integer


        ''''''''''''''''''''''''''''''''''''''''''''
        ''''''BEGIN ACTUAL CALCULATIONS PROCEDURE''''
        ''''''''''''''''''''''''''''''''''''''''''''


        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Statuses other than these get zero values and skip the calculation.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonuses = 0
            Paid_up_BONUSES = 0
            SV = 0
            LV = 0
            MV = 0
            GoTo LblForward
        End If

        If Mid(xPlanCode, 1, 1) = "0" Then
            xPlanCode = Mid(xPlanCode, 2, 2)
        End If

        ModeMonths = 0
        ' Both dates become month counts (month + year × 12), so their difference is the months of
        ' premiums paid; e.g. DOC 05/2010 and paid-to 05/2015 give 60.
        PremsPaid = CInt(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)

        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12


        ' Any mode other than Y, H, Q or M leaves ModeMonths at 0, and the Integer Mod below then
        ' throws DivideByZeroException.
        If xMode = "Y" Then
            ModeMonths = 12
        ElseIf xMode = "H" Then
            ModeMonths = 6
        ElseIf xMode = "Q" Then
            ModeMonths = 3
        ElseIf xMode = "M" Then
            ModeMonths = 1
        End If

        ' FUP becomes True when the months paid are not a whole number of mode instalments; only
        ' an exact multiple goes on to value the policy.
        FUP = (PremsPaid - DOCmm) Mod ModeMonths

        If Not FUP Then
            If PremsPaid - DOCmm >= 36 Then
                ' Simplifies to months paid × SA / (PPT × 12); e.g. 60 months, SA 100000 and PPT
                ' 20 give 25000, rounded by CInt.
                Paid_up_BONUSES = CInt(((PremsPaid - DOCmm) / ModeMonths) * xSA / (xPPT * 12 / ModeMonths))


                Dim Today2 As Integer

                Today2 = 0
                Today2 = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                DURATIONmm = Today2 - DOCmm
                ' If today's day of month is before the commencement day, the current month is not
                ' yet complete, so one month is dropped.
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                    DURATIONmm = DURATIONmm - 1
                End If
                ''''duration in months

                DurationInMonths = DURATIONmm Mod 12
                ''''remainder in months

                DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                ''''duration in years (truncated)

                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs = DurationInYrs + 0.5
                    ''''duration in years + half year for odd months (between 4 and 8)
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs = DurationInYrs + 1
                    ''''duration in years + 1 for complete year
                End If

                AllPremsPaid = DurationInYrs >= xPPT
                ''''give a value on/after all prems paid duration
                If Not (AllPremsPaid) Then
                    ''''Hiperstat bonus rev interest rate
                    If DurationInYrs >= 3 Then
                        ' e.g. 5.5 years and SA 100000 add 75 × 5.5 × 100000 / 1000 = 41250.
                        Bonus_Rev_Int_Rate = ((75 * DurationInYrs) * xSA) / 1000

                        Paid_up_BONUSES = Paid_up_BONUSES + Bonus_Rev_Int_Rate
                        ''''reducing balance
                        ''''20 %
                        If DurationInYrs >= xPPT + 0 And DurationInYrs < xPPT + 2 Then _
                            Paid_up_BONUSES = Paid_up_BONUSES - (((20 * xSA) / 100))

                        '40 %
                        If DurationInYrs >= xPPT + 2 And DurationInYrs < xPPT + 4 Then _
                        Paid_up_BONUSES = Paid_up_BONUSES - ((40 * xSA) / 100)

                        '70 %
                        If DurationInYrs >= xPPT + 4 And DurationInYrs < xPPT + 6 Then _
                         Paid_up_BONUSES = Paid_up_BONUSES - ((70 * xSA) / 100)

                        '100%
                        If DurationInYrs >= xPPT + 6 Then _
                            Paid_up_BONUSES = Paid_up_BONUSES - ((100 * xSA) / 100)

                        ' SVrate is read right after this call, as a percentage applied to the
                        ' paid-up bonus.
                        Call FindSVrate(xPolTerm, DurationInYrs)
                        SV = Paid_up_BONUSES * SVrate / 100
                        LV = SV * 0.9
                        ' Loan value is 90% of SV rounded down to a multiple of 250: SV 10100
                        ' gives 9090, then 9000.
                        LV = LV - (LV Mod 250)

                    Else
                        Paid_up_BONUSES = 0
                        VestedBonuses = 0
                        SV = 0
                        LV = 0

                    End If

                End If
            Else
                Paid_up_BONUSES = 0
                VestedBonuses = 0
                SV = 0
                LV = 0

            End If
            If Not (AllPremsPaid) Then
                Dim nbm As Integer
                Dim [rem] As Integer
                Dim remsum As Double
                Dim remy1 As Double
                Dim remnumb1 As Integer

                ' Whole years of premiums paid; remnumb1 is then the policy years still to run.
                nbm = PremsPaid - DOCmm
                [rem] = nbm - (nbm Mod 12)
                nbm = [rem] / 12
                remnumb1 = xPolTerm - nbm
                VestedBonuses = 0
                If nbm >= 3 Then
                    ' e.g. SA 100000, term 20 and 5 years paid give 112500 plus 2000, so 114500.
                    remsum = ((xSA * 75) * remnumb1) / 1000
                    remy1 = (xSA * 20) / 1000
                    VestedBonuses = 0 + remy1 + VestedBonuses + remsum
                Else
                    VestedBonuses = 0
                End If

            End If
        End If
LblForward:
        If Not (AllPremsPaid) Then
            ' Not FUP And PremsPaid is a bitwise Integer And, so the test fails only when FUP is
            ' False and PremsPaid is -1. Month counts from real dates always pass, copying
            ' VestedBonuses into MV.
            If Not (Not (FUP) And PremsPaid) Then
                FUP = False
                MV = VestedBonuses
            End If
            If PremsPaid = 0 Then
                GoTo lblreturn
            End If
            PremsPaid = False
            GoTo lblreturn
        End If
        ' Reached only when AllPremsPaid is True: every output is zeroed and AllPremsPaid is
        ' cleared, so the second pass through LblForward sets MV to 0 and returns.
        AllPremsPaid = False
        Paid_up_BONUSES = 0
        VestedBonuses = 0
        SV = 0
        LV = 0
        MV = 0
        FUP = True
        GoTo LblForward
lblreturn:
    End Sub

End Class
