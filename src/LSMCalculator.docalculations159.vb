' Part of the calculator form that values one policy from its commencement date,
' first-unpaid-premium date, premium mode, paying term and sum assured. docalculations159 reads
' the form fields StatusCode and txttoday and writes the shared fields AorJ, DURATIONmm,
' VestedBonus, SV, LV and MV. It calls FindSVrate and then reads SVrate. At the end it passes the
' results to DoUpdatePolmasWithvalues and then ShowData.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub docalculations159(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim ReTry As Boolean
        Dim CalcAnuity As Double
        Dim MaturityValue As Double
        MaturityValue = 0

        Dim AnnIncome As Boolean
        Dim blnMissedPremium As Boolean

        ReTry = False
        AnnIncome = False
        blnMissedPremium = False

        CalcAnuity = 0

        ' xDOC is read as dd/mm/yyyy, so characters 4-5 are the month. Commencement in April or
        ' later gives "A"; January to March gives "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else : AorJ = "J"
        End If

        ' For any status outside this list, every value stays zero, and those zeros are still
        ' written out at the end.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            CalcAnuity = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            Dim Mdays As Int32
            Mdays = 0
            ' Dates become absolute month counts (month + year*12). xFUP is read as mm/yyyy, while
            ' xDOC is read as dd/mm/yyyy.
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)

            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            ' Mdays is the number of months per installment; any mode other than Y, H, Q or M
            ' leaves it at zero.
            If xMode = "Y" Then Mdays = 12
            If xMode = "H" Then Mdays = 6
            If xMode = "Q" Then Mdays = 3
            If xMode = "M" Then Mdays = 1

            ' Paid months must be a whole number of installments. For example, quarterly with 7
            ' months paid gives 7 Mod 3 = 1, so the policy is flagged as having a missed premium.
            blnMissedPremium = ((FUPmm - DOCmm) Mod Mdays <> 0)

            If blnMissedPremium = False Then

                If FUPmm - DOCmm >= 36 Then

                    ' The sum assured is scaled by paid installments over total installments. For
                    ' example, 60 months paid on a yearly 10-year PPT gives (5*SA)/10, which is
                    ' half the sum assured.
                    CalcAnuity = CInt((((FUPmm - DOCmm) / Mdays) * xSA) / ((xPPT * 12) / Mdays))
                    Dim todaymm As Int32
                    todaymm = 0
                    todaymm = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    DURATIONmm = todaymm - DOCmm

                    ' A month is not counted as complete until today's day reaches the
                    ' commencement day.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1

                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    ' The leftover months round the duration: 0-3 adds nothing, 4-8 adds half a
                    ' year and 9-11 adds a full year. So 5 years 6 months counts as 5.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If

                    AnnIncome = (DurationInYrs >= xPPT)

                    If AnnIncome = False Then
                        If DurationInYrs >= 3 Then

                            ' The bonus is 75 per 1000 of the sum assured for each counted year.
                            VestedBonus = (75 * DurationInYrs * xSA) / 1000
                            CalcAnuity = CalcAnuity + VestedBonus

                            If DurationInYrs >= xPPT + 0 And DurationInYrs < xPPT + 2 Then
                                CalcAnuity = CalcAnuity - ((20 * xSA) / 100)
                            End If

                            If DurationInYrs >= xPPT + 2 And DurationInYrs < xPPT + 4 Then
                                CalcAnuity = CalcAnuity - ((40 * xSA) / 100)
                            End If

                            If DurationInYrs >= xPPT + 4 And DurationInYrs < xPPT + 6 Then
                                CalcAnuity = CalcAnuity - ((70 * xSA) / 100)
                            End If

                            If DurationInYrs >= xPPT + 6 Then
                                CalcAnuity = CalcAnuity - ((100 * xSA) / 100)
                            End If

                            Call FindSVrate(xPolTerm, DurationInYrs)

                            SV = CalcAnuity * SVrate / 100
                            LV = SV * 0.9
                            ' The loan value is rounded down to a multiple of 250. For example, an
                            ' SV of 10100 gives 9090, which becomes 9000.
                            LV = LV - (LV Mod 250)

                        Else
                            CalcAnuity = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If

                Else
                    CalcAnuity = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If AnnIncome = False Then
                    Dim Persistency As Int32
                    Persistency = FUPmm - DOCmm
                    ' Persistency holds only whole paid years, with leftover months dropped.
                    Persistency = (Persistency - (Persistency Mod 12)) / 12

                    Dim NoOfAnuyears As Int32

                    NoOfAnuyears = xPolTerm - Persistency

                    MaturityValue = 0
                    If Persistency >= 3 Then

                        Dim vestedincome As Double

                        ' For example, SA 100000 over 10 remaining years gives 100000*75*10/1000 =
                        ' 75000.
                        vestedincome = ((xSA * 75) * NoOfAnuyears) / 1000

                        Dim guaranteedUtput As Double
                        guaranteedUtput = (xSA * 20) / 1000

                        MaturityValue = 0 + guaranteedUtput + VestedBonus + vestedincome


                    Else
                        MaturityValue = 0
                    End If
                End If

            End If

        End If

RepeasJobb:

        ' On a missed premium nothing is written; the loop runs once and only moves focus to
        ' txtDOC.
        If AnnIncome = False Then
            If ReTry Or blnMissedPremium = False Then
                ReTry = False

                DoUpdatePolmasWithvalues(xPol, VestedBonus, CalcAnuity, SV, LV, MaturityValue)
                ShowData(xPol)
            End If
            Do While blnMissedPremium
                blnMissedPremium = False
                txtDOC.Focus()
            Loop
        Else
            ' When the duration reaches the paying term, the values are zeroed and control jumps
            ' back with ReTry set. This means the second pass writes those zeros and shows them.
            AnnIncome = False
            txtPolTerm.Focus()
            CalcAnuity = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            ReTry = True
            GoTo RepeasJobb
        End If
    End Sub

End Class
