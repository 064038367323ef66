' Values a policy by reading dates and amounts as fixed-position text, filling form-level fields
' (VestedBonus, SV, LV, MV, AorJ) and passing the results to DoUpdatePolmasWithvalues and then
' ShowData. docalculations162YHQM values only policies whose StatusCode is one of six listed
' codes. It builds a vested bonus from whole years between commencement and first unpaid premium,
' and prorates the sum assured by the premiums paid. It then takes a surrender rate from
' FindSVrate and a further benefit rate from FindFAB, so each must run before SVrate or FABrate is
' read. docalculations164190 always stores and shows zeros.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form


#Region "AD 16,25,36,40,48,55,149,162,163,164,190,420,10,9,Y4,95,146,141,26,402,82,Y5,155,108,106,107,117,JV,8,93"

    Private Sub docalculations162YHQM(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim expired As Boolean
        Dim bens As Double = 0.0              ' temp benefit for current term fup
        expired = False
        Dim Benefit As Double = 0.0

        Dim FUPy, FUPm, DOCy, DOCm As Integer
        Dim MMTotFUP, MMTotDOC, DURATIONMonths, DURATIONYears As Integer
        Dim TODAYmm, MM_With_Full_FUP, t_m, APENTERMPAID As Integer
        Dim BensTotal, DODBensTotal, ApenBon, GuaranteedBonus, TotalAccBonus, Vestedbon As Double

        ' AorJ is "A" when the commencement month (characters 4-5 of xDOC) is 4 or later,
        ' otherwise "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

        ' Any other status zeroes the outputs, and ApenBon stays 0.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0.0
            Benefit = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
        Else

            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If

            ' xFUP holds the month in characters 1-2 and the year from character 4, while xDOC has
            ' day, month and year at characters 1, 4 and 7.
            FUPy = Mid(xFUP, 1, 2)
            FUPm = Mid(xFUP, 4, 4)
            MMTotFUP = (FUPm * 12) + FUPy

            DOCy = Mid(xDOC, 4, 2)
            DOCm = Mid(xDOC, 7, 4)
            MMTotDOC = DOCm * 12 + DOCy

            ' Whole years only: FUP 03/2020 and DOC 01/07/2012 give 24243 - 24151 = 92 months,
            ' less 92 Mod 12 (8) = 84, so 7 years.
            DURATIONMonths = MMTotFUP - MMTotDOC
            DURATIONMonths = DURATIONMonths - (DURATIONMonths Mod 12)
            DURATIONYears = DURATIONMonths / 12
            ' The first five years earn 50 per thousand of the sum assured, so SA 100000 over 4
            ' years gives 20000. Later years earn 40, 44 or 48 per thousand by term. Any other
            ' term leaves VestedBonus unchanged.
            If DURATIONYears < 6 Then
                VestedBonus = (xSA * 50 * DURATIONYears) / 1000
            Else
                If xPolTerm < 16 Then
                    VestedBonus = ((xSA * 50 * 5) / 1000) + ((xSA * 40 * (DURATIONYears - 5)) / 1000)
                ElseIf xPolTerm = 20 Then
                    VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 44 * (DURATIONYears - 5) / 1000)
                ElseIf xPolTerm = 25 Then
                    VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 48 * (DURATIONYears - 5) / 1000)
                End If
            End If
            VBsavedForMaturity = VestedBonus
            'Benefits Total

            t_m = 0

            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            ' t_m is the number of months per instalment for the mode letter.
            If xMode = "Y" Then
                t_m = 12
            ElseIf xMode = "H" Then
                t_m = 6
            ElseIf xMode = "Q" Then
                t_m = 3
            ElseIf xMode = "M" Then
                t_m = 1
            End If

            ' Values are computed only when the months paid are a whole number of instalments, and
            ' only after at least 36 months.
            If ((FUPmm - DOCmm) Mod t_m = 0) Then

                If ((FUPmm - DOCmm) >= 36) Then

                    ' Paid-up benefit is the sum assured times instalments paid over instalments
                    ' due in xPPT years. For example, 60 months quarterly with SA 100000 and PPT
                    ' 20 gives 20/80, so 25000.
                    BensTotal = CInt((((FUPmm - DOCmm) / t_m) * (xSA)) / ((xPPT * 12) / t_m))
                    BensTotal = BensTotal + VestedBonus

                    'Get Vested Bonus and add it to values as if no policy loan.

                    TODAYmm = 0
                    TODAYmm = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12

                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = TODAYmm - DOCmm

                    ' A month is dropped when today's day of month falls before the commencement
                    ' day.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If

                    DurationInMonths = DURATIONmm Mod 12                     ' Get Remainder Number of Months
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    ' Leftover months 4-8 add half a year and 9-11 add a full year, so 7 years 5
                    ' months counts as 7.5.
                    If ((DurationInMonths > 3) And (DurationInMonths < 9)) Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf (DurationInMonths > 8) Then
                        DurationInYrs = DurationInYrs + 1
                    End If

                    ' A policy at or past its term is zeroed at the end instead.
                    expired = (DurationInYrs >= xPolTerm)

                    If expired = False Then

                        If DurationInYrs >= 3 Then

                            'Obtain SV rate
                            FindSVrate(xPolTerm, DurationInYrs)
                            ' SVrate is a percentage. LV is 90% of SV rounded down to a multiple
                            ' of 250, so SV 30100 gives 27090, then 27000.
                            SV = BensTotal * SVrate / 100
                            LV = SV * 0.9
                            LV = LV - (LV Mod 250)
                        Else
                            BensTotal = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If

                    End If

                Else
                    BensTotal = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If expired = False Then
                    'Benefit for current time period
                    FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

                    MM_With_Full_FUP = FUPmm - DOCmm
                    MM_With_Full_FUP = MM_With_Full_FUP - (MM_With_Full_FUP Mod 12)
                    APENTERMPAID = MM_With_Full_FUP / 12
                    t_m = xPolTerm - APENTERMPAID

                    ApenBon = 0
                    ' The benefit adds the sum assured, the FABrate amount, five years of
                    ' guaranteed bonus at 50 per thousand and the remaining term years at 40, 44
                    ' or 48 per thousand.
                    If APENTERMPAID >= 3 Then

                        GuaranteedBonus = ((50 * xSA * 5) / 1000)
                        Vestedbon = 0
                        If xPolTerm < 16 Then
                            Vestedbon = 40

                        ElseIf xPolTerm = 20 Then
                            Vestedbon = 44

                        ElseIf xPolTerm = 25 Then
                            Vestedbon = 48
                        End If

                        TotalAccBonus = ((xPolTerm - 5) * Vestedbon * xSA) / 1000

                        FindFAB(xSA, xPolTerm)
                        DODBensTotal = (xSA * FABrate) / 1000

                        ApenBon = xSA + DODBensTotal + GuaranteedBonus + TotalAccBonus
                    Else
                        ApenBon = 0
                    End If
                End If
            Else
                SV = 0
                LV = 0
            End If


        End If

        ' Expiry moves focus to txtPolTerm and zeroes every figure, so nothing is stored for an
        ' expired policy.
        If expired = True Then
            expired = False
            txtPolTerm.Focus()
            BensTotal = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        DoUpdatePolmasWithvalues(xPol, VestedBonus, BensTotal, SV, LV, ApenBon)
        ShowData(xPol)
    End Sub

    Private Sub docalculations164190(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim apenBen As Double
        Dim BensTotal As Double = 0.0
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

        ' Whatever the status, every figure is zeroed below, so the values passed on are always
        ' zero.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0.0
            BensTotal = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
        Else
            apenBen = 0      ' temp benefit for current term fup
        End If

        'Set all figures tp zero if no calculation is done for this policy.
        VestedBonus = 0
        BensTotal = 0
        SV = 0
        LV = 0
        apenBen = 0

        DoUpdatePolmasWithvalues(xPol, VestedBonus, BensTotal, SV, LV, apenBen)
        ShowData(xPol)
    End Sub

#End Region
End Class
