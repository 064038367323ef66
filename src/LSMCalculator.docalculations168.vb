' Works out plan 168 policy values on this form. Only status codes 21, 31, 32, 33, 41 and 42 get
' values; every other status zeroes them. The calculation reads its bonus and rates from
' form-level fields (VestedBonus, SVrate, BonuscurrentRate, FABrate), which CalBonusFromTable09,
' FindSVrate, FindCurrentBonusRate and FindFAB set, so each helper must run before its field is
' read. The closing loop then writes the values through DoUpdatePolmasWithvalues and ShowData, or
' moves focus to an input box.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

#Region "LSM Method"
    Private Sub docalculations168(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim up As Double = 0.0
        Dim instlA As Boolean = False
        Dim outresume As Boolean = False
        Dim isMissInstl As Boolean = False
        Dim vested As Double = 0.0
        ' The month is taken from characters 4-5 of xDOC (dd/mm/yyyy), so "15/06/2010" gives month
        ' 6 and "A", while January to March give "J".
        AorJ = If(Val(Mid$(xDOC, 4, 2)) >= 4, "A", "J")
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" _
        Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0.0
            vested = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
        Else
            CalBonusFromTable09(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = VestedBonus
            Dim frequency As Integer = 0
            ' xFUP is read as mm/yyyy, unlike xDOC, and both become absolute month counts;
            ' "06/2015" gives 6 + 2015*12 = 24186.
            FUPmm = Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12
            If xMode = "Y" Then
                frequency = 12
            Else
                If xMode = "H" Then
                    frequency = 6
                Else
                    If xMode = "Q" Then
                        frequency = 3
                    Else
                        If xMode = "M" Then
                            frequency = 1
                        End If
                    End If
                End If
            End If
            ' The gap must be a whole number of installments; quarterly with a 38-month gap gives
            ' 38 Mod 3 = 2, so the installment counts as missed and nothing is written.
            isMissInstl = (FUPmm - DOCmm) Mod frequency <> 0
            If Not isMissInstl Then
                If FUPmm - DOCmm >= 36 Then
                    ' This is paid installments over total installments, times the sum assured; 48
                    ' months quarterly with SA 100000 and PPT 10 gives 16 * 100000 / 40 = 40000.
                    vested = CInt(((FUPmm - DOCmm) / frequency * xSA) / (xPPT * 12 / frequency))
                    vested += VestedBonus

                    Dim currmonth As Integer = 0
                    currmonth = Val(Mid$(txttoday.Text, 4, 2)) + Val(Mid$(txttoday.Text, 7, 4)) * 12
                    DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12
                    DURATIONmm = currmonth - DOCmm
                    ' One month comes off when today's day precedes the commencement day, so only
                    ' completed months count.
                    If Val(Mid$(txttoday.Text, 1, 2)) < Val(Mid$(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    ' Leftover months round the years: 4-8 add half a year, 9-11 add a full year
                    ' and 0-3 are dropped, so 67 months gives 5.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If
                    instlA = DurationInYrs >= xPolTerm
                    If Not instlA Then
                        If DurationInYrs >= 3 Then
                            ' These checks only match whole-year gaps, so a half-year duration
                            ' such as 7.5 against a term of 10 takes no deduction.
                            If xPolTerm - DurationInYrs = 3 Then
                                vested = vested - xSA * 0.2
                            End If
                            If xPolTerm - DurationInYrs = 2 Then
                                vested = vested - xSA * 0.4
                            End If
                            If xPolTerm - DurationInYrs = 1 Then
                                vested = vested - xSA * 0.6
                            End If
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = vested * SVrate / 100
                            LV = SV * 0.9 'Loan value
                            ' The value is rounded down to a multiple of 250, so 9123 becomes
                            ' 9000.
                            LV = LV - LV Mod 250
                        Else
                            vested = 0.0
                            VestedBonus = 0.0
                            SV = 0.0
                            LV = 0.0
                        End If
                    End If
                Else
                    vested = 0.0
                    VestedBonus = 0.0
                    SV = 0.0
                    LV = 0.0
                End If
                If Not instlA Then
                    Dim emonth, eyear As Integer
                    emonth = FUPmm - DOCmm

                    ' Whole years of premium paid are counted here; a 38-month gap becomes 36
                    ' months, so eyear is 3.
                    emonth = emonth - emonth Mod 12
                    eyear = emonth / 12

                    Dim TheYearsLeft As Integer = xPolTerm - eyear
                    up = 0
                    If eyear >= 1 Then
                        FindCurrentBonusRate(168, xPolTerm, xPPT)

                        ' The current bonus rate is per 1000 of sum assured for each remaining
                        ' year.
                        Dim foundBonus As Double = xSA * BonuscurrentRate * TheYearsLeft / 1000
                        FindFAB(xSA, xPolTerm)
                        Dim foundFAB As Double = xSA * FABrate / 1000
                        up = xSA * 0.4 + foundFAB + VBsavedForMaturity + foundBonus
                    Else
                        up = 0
                    End If
                End If
            End If
        End If ' if inforce

        ' When instlA is set, the first pass zeroes the values, focuses txtPolTerm and sets
        ' outresume. The second pass then writes those zeroed values and exits.
        Do ' to resume operation
            If Not instlA Then
                If outresume OrElse Not isMissInstl Then
                    outresume = False
                    DoUpdatePolmasWithvalues(xPol, VestedBonus, vested, SV, LV, up)
                    ShowData(xPol)
                End If
                If isMissInstl Then
                    isMissInstl = False
                    txtDOC.Focus()
                End If
                Exit Do
            End If
            'reset
            instlA = False
            txtPolTerm.Focus()
            vested = 0.0
            VestedBonus = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
            outresume = True
        Loop While outresume
    End Sub
#End Region

End Class
