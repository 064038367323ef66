' Works out surrender, loan and maturity values for three plan variants and leaves the results in
' shared fields (VestedBonus, SV, LV, MV) rather than returning them. docalculations106 and
' docalculations112 follow the same path. They check the status code and turn the
' first-unpaid-premium and commencement dates into month counts. They stop when that gap is not a
' whole number of premium periods. Otherwise they derive a vested bonus and a rounded duration
' from TodaySt, then price surrender and maturity, with a retstep tail that zeroes everything once
' the duration reaches the term. docalculations111 reads FUPmm and DOCmm as an earlier calculation
' left them, so those shared fields must be set before it runs.
Partial Public Class LSMclass

    Public Shared Sub docalculations106(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim MaturityValue As Double = 0
        Dim Flag1, FirstTime, DocForBonusRun As Boolean

        Flag1 = False
        FirstTime = False
        DocForBonusRun = False

        VestedBonus = 0
        Dim NoofMonthsinYear, NoofInstallpaid, NoofMonths, NoofInstallNow As Integer
        Dim TotalBonusMB, MoneyBackAmt As Double

        ' xDOC is read as dd/mm/yyyy. A commencement month of April or later picks "A" and January
        ' to March picks "J", and AorJ is passed to the bonus table lookup.
        If Val(Mid$(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Statuses other than these skip the calculation and report zero for every value.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            ' A plan code that starts with "0" keeps only its second and third characters.
            If Mid$(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid$(xPlanCode, 2, 2)
            CalBonusFromTable05(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            ' VestedBonus is reassigned below, so the table bonus is kept here for the maturity
            ' value.
            VBsavedForMaturity = VestedBonus

            'Calculation Part starts from here

            NoofMonthsinYear = 0

            ' Dates become absolute month counts (month + year * 12). xFUP is mm/yyyy while xDOC
            ' is dd/mm/yyyy, hence the different offsets. FUP 06/2020 against DOC 15/02/2016 gives
            ' a gap of 52 months.
            FUPmm = Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12
            Select Case xMode
                Case "Y"
                    NoofMonthsinYear = 12
                Case "H"
                    NoofMonthsinYear = 6
                Case "Q"
                    NoofMonthsinYear = 3
                Case "M"
                    NoofMonthsinYear = 1
            End Select


            ' True when the gap is not a whole number of premium periods, e.g. quarterly with 52
            ' months gives 52 Mod 3 = 1. Then nothing is priced, and retstep leaves SV, LV and MV
            ' as they were.
            DocForBonusRun = (FUPmm - DOCmm) Mod NoofMonthsinYear <> 0

            If DocForBonusRun = False Then
                If FUPmm - DOCmm >= 36 Then

                    'bonus should at least be given for 3 yrs from the FUP

                    NoofInstallpaid = FUPmm - DOCmm
                    ' Whole years paid: a 52-month gap gives (52 - 4) / 12 = 4.
                    NoofInstallpaid = CInt((NoofInstallpaid - (NoofInstallpaid Mod 12)) / 12)

                    FindPaidUpFactorMB(xPlanCode, NoofInstallpaid)

                    ' Paid-up bonus per thousand of sum assured, plus the table bonus saved above.
                    VestedBonus = (xSA * PaidUpFactorMB / 1000)
                    VestedBonus += VBsavedForMaturity

                    NoofMonths = 0
                    NoofMonths = Val(Mid$(TodaySt, 4, 2)) + Val(Mid$(TodaySt, 7, 4)) * 12

                    DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12

                    DURATIONmm = NoofMonths - DOCmm
                    ' TodaySt is also dd/mm/yyyy. A month is dropped when today's day falls before
                    ' the commencement day, so only complete months count.
                    If Val(Mid$(TodaySt, 1, 2)) < Val(Mid$(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    ' Leftover months of 4 to 8 add half a year, 9 to 11 a full year, and 0 to 3
                    ' nothing. 41 months is 3 years 5 months, so 3.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If

                    ' Reaching the policy term sets Flag1, which sends the exit through the
                    ' zeroing tail. Under three years there is no surrender value.
                    If DurationInYrs >= xPolTerm Then
                        Flag1 = True
                    ElseIf DurationInYrs >= 3 Then
                        FindSVrate(xPolTerm, DurationInYrs)
                        SV = ((VestedBonus * SVrate) / 100)
                        LV = SV * 0.9
                        ' Loan value is 90% of SV rounded down to a multiple of 250: SV 10100
                        ' gives 9090, less 90, so 9000.
                        LV = LV - LV Mod 250
                    Else
                        VestedBonus = 0
                        SV = 0
                        LV = 0
                    End If
                Else
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not Flag1 Then

                    'Calc part Bonus & FAB

                    NoofInstallpaid = FUPmm - DOCmm
                    NoofInstallpaid = NoofInstallpaid - (NoofInstallpaid Mod 12)
                    NoofInstallpaid = CInt(NoofInstallpaid / 12)
                    ' Years of bonus still to come. The maturity value adds bonus at the current
                    ' rate for those years, the FAB money-back amount and the saved table bonus.
                    ' The sum assured term is multiplied by zero.
                    NoofInstallNow = xPolTerm - NoofInstallpaid

                    MaturityValue = 0

                    If NoofInstallpaid >= 3 Then
                        FindCurrentBonusRateMB(xPlanCode, xPolTerm, xPolTerm)
                        TotalBonusMB = (xSA * BonuscurrentRate * NoofInstallNow) / 1000
                        FindFABMoneyBack(xSA, xPolTerm)
                        MoneyBackAmt = (xSA * FABrate) / 1000

                        MaturityValue = (xSA * 0) + MoneyBackAmt + VBsavedForMaturity + TotalBonusMB
                    Else
                        MaturityValue = 0
                    End If
                End If
            End If
        End If

retstep:
        ' With Flag1 clear, MV is written only when the gap fitted the mode or the tail below has
        ' just run. Status codes outside the list arrive here with MaturityValue still 0.
        If Flag1 = False Then
            If FirstTime = True OrElse DocForBonusRun = False Then
                FirstTime = False
                MV = MaturityValue
            End If
            DocForBonusRun = False
            Exit Sub
        End If

        ' Matured case: zero every output, set FirstTime and jump back, so the first branch writes
        ' MV from MaturityValue, which stayed 0 because the maturity block was skipped.
        Flag1 = False
        VestedBonus = 0
        SV = 0
        LV = 0
        MV = 0
        FirstTime = True
        GoTo retstep

    End Sub

    ''' <summary>
    ''' Sets MV to the premiums payable over the policy term and clears SV and LV.
    ''' </summary>
    Public Shared Sub docalculations111(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim FABnow As Double = 0
        Dim NoofMonthsinYear As Integer = 0
        Dim ModalFactor As Integer = 0
        Dim Inst1, temp1, temp2, tempint As Double
        Dim TotalBonus As Object

        ' ModalFactor is the number of instalments per year, so Inst1 becomes the yearly premium.
        ' Mode "S" is accepted only in this routine.
        If xMode = "Y" Then
            NoofMonthsinYear = 12
            ModalFactor = 1
        ElseIf xMode = "H" Then
            NoofMonthsinYear = 6
            ModalFactor = 2
        ElseIf xMode = "Q" Then
            NoofMonthsinYear = 3
            ModalFactor = 4
        ElseIf xMode = "M" Then
            NoofMonthsinYear = 1
            ModalFactor = 12
        ElseIf xMode = "S" Then
            NoofMonthsinYear = 1
            ModalFactor = 1
        End If
        ' FUPmm and DOCmm are not computed here. When their gap is not a whole number of periods,
        ' no output changes.
        If (FUPmm - DOCmm) Mod NoofMonthsinYear = 0 Then

            FABnow = 0
            SV = 0
            LV = 0
            LV = 0

            Inst1 = xModalprm * (ModalFactor)
            temp1 = Inst1 * xPolTerm
            temp2 = getLArate("111", 0S, "D")

            ' The interest term multiplies by the literal 0S, so tempint is 0. MV equals the
            ' yearly premium times xPolTerm: 2500 quarterly over 20 years gives 10000 * 20 =
            ' 200000.
            tempint = Math.Round(Inst1 * 0S * temp2 / 100)

            TotalBonus = temp1 + tempint

            MV = TotalBonus

        End If
    End Sub

    ''' <summary>
    ''' Same flow as docalculations106, but the bonus is a flat 75 per thousand per year. The
    ''' surrender base includes the paid-up share of the sum assured. Durations are measured against
    ''' the premium paying term xPPT.
    ''' </summary>
    Public Shared Sub docalculations112(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim MaturityValue As Double = 0
        Dim Flag1, FirstTime, DocForBonusRun As Boolean
        Dim SurrValueSaved As Double

        Flag1 = False
        FirstTime = False
        DocForBonusRun = False

        SurrValueSaved = 0
        Dim NoofMonthsinYear, NoofInstallpaid, NoofMonths, NoofInstallNow As Integer
        Dim TotalBonusMB, MoneyBackAmt As Double

        If Val(Mid$(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            SurrValueSaved = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' Reset because here it carries the bonus computed below, not a table bonus.
            VBsavedForMaturity = 0

            'Calculation Part starts from here

            NoofMonthsinYear = 0

            FUPmm = Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12
            Select Case xMode
                Case "Y"
                    NoofMonthsinYear = 12
                Case "H"
                    NoofMonthsinYear = 6
                Case "Q"
                    NoofMonthsinYear = 3
                Case "M"
                    NoofMonthsinYear = 1
            End Select


            DocForBonusRun = (FUPmm - DOCmm) Mod NoofMonthsinYear <> 0

            If DocForBonusRun = False Then
                If FUPmm - DOCmm >= 36 Then

                    'bonus should at least be given for 3 yrs from the FUP

                    NoofInstallpaid = CInt(Int((FUPmm - DOCmm) / 12))

                    ' Paid instalments over total instalments, times SA. Yearly mode, a 48-month
                    ' gap, SA 100000 and PPT 20 give 4 * 100000 / 20 = 20000.
                    SurrValueSaved = CInt(((FUPmm - DOCmm) / NoofMonthsinYear) * xSA / (xPPT * 12 / NoofMonthsinYear))

                    ' Continuing the example: 100000 * 75 * 4 / 1000 = 30000, giving a surrender
                    ' base of 50000.
                    VestedBonus = xSA * 75 * NoofInstallpaid / 1000

                    VBsavedForMaturity = VestedBonus

                    SurrValueSaved += VestedBonus

                    NoofMonths = 0
                    NoofMonths = Val(Mid$(TodaySt, 4, 2)) + Val(Mid$(TodaySt, 7, 4)) * 12

                    DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12

                    DURATIONmm = NoofMonths - DOCmm
                    If Val(Mid$(TodaySt, 1, 2)) < Val(Mid$(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If

                    ' Uses xPPT in place of the policy term, both for the maturity test and for
                    ' the surrender-rate lookup.
                    If DurationInYrs >= xPPT Then
                        Flag1 = True
                    ElseIf DurationInYrs >= 3 Then
                        FindSVrate(xPPT, DurationInYrs)
                        SV = ((SurrValueSaved * SVrate) / 100)
                        LV = SV * 0.9
                        LV = LV - LV Mod 250
                    Else
                        SurrValueSaved = 0
                        VestedBonus = 0
                        SV = 0
                        LV = 0
                    End If
                Else
                    SurrValueSaved = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Flag1 = False Then

                    'Calc part Bonus & FAB

                    NoofInstallpaid = FUPmm - DOCmm
                    NoofInstallpaid = NoofInstallpaid - (NoofInstallpaid Mod 12)
                    NoofInstallpaid = CInt(NoofInstallpaid / 12)
                    ' With 4 years paid and PPT 20, 16 years remain: bonus 100000 * 75 * 16 / 1000
                    ' = 120000. MV = 100000 + 30000 + 120000 = 250000.
                    NoofInstallNow = xPPT - NoofInstallpaid

                    MaturityValue = 0

                    If NoofInstallpaid >= 3 Then
                        BonuscurrentRate = 75
                        TotalBonusMB = (xSA * BonuscurrentRate * NoofInstallNow) / 1000
                        FindFAB(xSA, xPPT)
                        MoneyBackAmt = (xSA * FABrate) / 1000
                        MoneyBackAmt = 0

                        MaturityValue = xSA + MoneyBackAmt + VBsavedForMaturity + TotalBonusMB

                    Else
                        MaturityValue = 0
                    End If

                End If
            End If
        End If

retstep:
        If Flag1 = False Then
            If FirstTime = True OrElse DocForBonusRun = False Then
                FirstTime = False
                MV = MaturityValue
            End If
            DocForBonusRun = False
            Exit Sub
        End If

        Flag1 = False
        SurrValueSaved = 0
        VestedBonus = 0
        SV = 0
        LV = 0
        MV = 0
        FirstTime = True
        GoTo retstep

    End Sub
End Class
