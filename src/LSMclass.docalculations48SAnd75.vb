' Works out surrender, loan and maturity-type values for two plan families from a policy's status
' code, sum assured, term, premium mode, commencement date and paid-up date. Each routine first
' checks the status code and gets vested bonus from a bonus table helper. It then turns the
' dd-mm-yyyy and mm-yyyy date strings into month counts and rounds the elapsed duration to half
' years. Rate lookups leave their rates in shared fields (SVrate, BonuscurrentRate, FABrate,
' PaidUpFactorMB), so each field is read only after its lookup has run. Nothing is returned:
' results go to the shared SV, LV and MV fields, along with shared intermediates such as AorJ,
' FUPmm, DOCmm and DurationInYrs.
Partial Public Class LSMclass

    ''' <summary>
    ''' Only status codes 21, 31, 32, 33, 41 and 42 get values; any other code leaves SV, LV and MV
    ''' at zero. xFUP is replaced by FUPforBonusCal, so years paid are counted from that date rather
    ''' than the one passed in.
    ''' </summary>
    Public Shared Sub docalculations48S(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, _
                                        ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP _
                                    )
        Dim BonusTillPaidUp As Double = 0.0, TotalOfAllYearlyBonus As Double = 0.0
        Dim CurrentBonusRate, FABamount As Double
        Dim PRYears As Integer
        Dim RemainingYrs, noBms As Integer

        '-----------------------------------------------------------------------------------
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"   '28-10-2013
        '---------------------------------------------------------------------------------

        '-----------AS PER METHADOLOGY, this is the first step calculating BP as ------------
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or _
            CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            TotalOfAllYearlyBonus = 0.0
            TotalOfAllYearlyBonus = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
        Else
            ' A leading zero is dropped by keeping the next two characters, e.g. 048 becomes 48.
            If Mid(xPlanCode, 1, 1) = "0" Then                                   '10-06-2013
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If

            ' This call must come first, because it sets FUPforBonusCal, which feeds both the
            ' bonus table lookup and FUPmm below.
            CalFUPforBonusCalculation(xPolTerm, xDOC)    '10-06-2013
            xFUP = FUPforBonusCal                                                '10-06-2013
            CalBonusFromTable03(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            ' This saved copy is the vested bonus that the paid-up maturity sum adds further down.
            VBsavedForMaturity = VestedBonus    '--16-02-2015

            ' xFUP is read as mm-yyyy and xDOC as dd-mm-yyyy, and each becomes month plus twelve
            ' times year, so their difference is whole months; e.g. 03-2015 against 15-04-2010
            ' gives 24183 - 24124 = 59.
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12  '28-10-2013
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            '----------------------------

            TotalOfAllYearlyBonus = xSA
            ' The surrender value base is the sum assured plus the vested bonus.
            TotalOfAllYearlyBonus = TotalOfAllYearlyBonus + VestedBonus '25-09-2012

            noBms = 0

            ' Months run from commencement to TodaySt, less one when today's day of the month is
            ' before the commencement day, so a month not yet completed is not counted. With the
            ' example dates below, 31 is not below 25, so the duration stays 6 months.
            noBms = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12   '19-05-2010 
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12         '19-05-2010

            DURATIONmm = noBms - DOCmm                                      '28-08-2011
            '19-05-2010     'Eg DOC=25-02-2010,TodaySt=31-08-2010,noBms=audjust date
            If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1
            '------------------------------------
            '27-10-2013                         'in AA We need to take Duration in Year and month 28-08-2011
            DurationInMonths = DURATIONmm Mod 12                            '27-10-2013
            ' Duration is rounded to half years: 0 to 3 spare months are dropped, 4 to 8 add 0.5
            ' and 9 to 11 add a full year, so the 6 months above become 0.5 years.
            DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
            If DurationInMonths > 3 And DurationInMonths < 9 Then
                DurationInYrs = DurationInYrs + 0.5
            ElseIf DurationInMonths > 8 Then
                DurationInYrs = DurationInYrs + 1
            End If

            '-----------------------------------------------------------
            If DurationInYrs >= xPolTerm Then
                ' Once the rounded duration reaches the term, BonusTillPaidUp stays 0, so MV also
                ' ends up zero.
                TotalOfAllYearlyBonus = 0.0
                TotalOfAllYearlyBonus = 0.0
                SV = 0.0
                LV = 0.0
                MV = 0.0
            Else
                If DurationInYrs >= 1 Then
                    ' The rounded duration passed here may end in .5; the SVrate it sets is used
                    ' as a percentage of sum assured plus vested bonus.
                    FindSVrate(xPolTerm, DurationInYrs)         'Int doesn't accepted 02-08-2013
                    SV = TotalOfAllYearlyBonus * SVrate / 100

                    LV = SV * 0.9
                    ' LV is 90% of SV cut down to a multiple of 250, e.g. SV 10100 gives 9090 and
                    ' then 9000.
                    LV = LV - (LV Mod 250)       '19-1-2012
                Else
                    TotalOfAllYearlyBonus = 0.0
                    TotalOfAllYearlyBonus = 0.0
                    SV = 0.0
                    LV = 0.0
                End If

                ' remainingYrs
                PRYears = FUPmm - DOCmm
                ' PRYears becomes whole years between commencement and the paid-up date: 59 months
                ' gives 59 - 11 = 48, then 4, and a 20-year term leaves 16 remaining years.
                PRYears = PRYears - (PRYears Mod 12)
                PRYears = PRYears / 12
                RemainingYrs = xPolTerm - PRYears

                BonusTillPaidUp = 0.0
                ' With at least one year paid, the maturity figure adds sum assured, the FAB
                ' amount, the saved vested bonus and the bonus for the remaining years.
                ' CurrentBonusRate holds that bonus amount, xSA times the rate per thousand times
                ' RemainingYrs.
                If PRYears >= 1 Then
                    FindCurrentBonusRate(88, xPolTerm, xPPT)
                    CurrentBonusRate = (xSA * BonuscurrentRate * RemainingYrs) / 1000

                    FindFAB(xSA, xPolTerm)
                    FABamount = (xSA * FABrate) / 1000
                    BonusTillPaidUp = xSA + FABamount + VBsavedForMaturity + CurrentBonusRate
                Else
                    BonusTillPaidUp = 0.0
                End If
            End If
        End If

        ' MV is assigned on every path; paths that skipped the paid-up calculation leave
        ' BonusTillPaidUp at 0.
        MV = BonusTillPaidUp

    End Sub

    ''' <summary>
    ''' Uses the same status filter, date parsing and duration rounding as docalculations48S. The
    ''' differences are that the surrender base comes from a per-plan paid-up factor, xFUP is used
    ''' as passed, and both SV and the maturity figure need three years; the closing loop decides
    ''' whether MV keeps the computed figure.
    ''' </summary>
    Public Shared Sub docalculations75(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, _
                                        ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP _
                                       )
        Dim NoOfMonthToAdd, PassA, RemainingYrs, Remainingpolicyterm As Integer
        Dim NBMF As Double = 0.0
        Dim BP, FABamount As Double

        Dim Status As Boolean = 0
        Dim PassJ As Boolean = 0
        Dim IsMonthDivisibal As Boolean = 0
        Dim TotalOfAllYearlyBonus As Double = 0.0
        Dim noBms As Integer

        '-----------------------------------------------------------------------------------
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"   '28-10-2013
        '---------------------------------------------------------------------------------

        '-----------AS PER METHADOLOGY, this is the first step calculating BP as ------------
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or _
            CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            TotalOfAllYearlyBonus = 0.0
            TotalOfAllYearlyBonus = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
        Else
            If Mid(xPlanCode, 1, 1) = "0" Then                                   '06-01-2011
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If

            ' Here the bonus table gets the caller's xFUP with no recalculation.
            CalBonusFromTable04(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            VBsavedForMaturity = VestedBonus   '02-02-2017

            NoOfMonthToAdd = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            '----------------------------
            '08-01-2012
            If xMode = "Y" Then
                NoOfMonthToAdd = 12
            ElseIf xMode = "H" Then
                NoOfMonthToAdd = 6
            ElseIf xMode = "Q" Then
                NoOfMonthToAdd = 3
            ElseIf xMode = "M" Then
                NoOfMonthToAdd = 1
            End If

            ' The Boolean is True when the months paid are not a whole number of instalments, so
            ' the test below is taken only when they are; e.g. 59 months on yearly mode leaves
            ' remainder 11 and skips it.
            IsMonthDivisibal = (FUPmm - DOCmm) Mod NoOfMonthToAdd
            If IsMonthDivisibal = 0 Then
                ' Fewer than 36 paid months gives no surrender or loan value and leaves Status
                ' False.
                If (FUPmm - DOCmm) >= 36 Then  '06-01-2011
                    PassA = FUPmm - DOCmm '06-01-2011
                    PassA = (PassA - (PassA Mod 12)) / 12
                    ' PaidUpFactorMB is looked up by plan code and whole years paid, then applied
                    ' per thousand of sum assured before the vested bonus is added.
                    FindPaidUpFactorMB(xPlanCode, PassA)                          '28-02-2015      
                    TotalOfAllYearlyBonus = (xSA * PaidUpFactorMB) / 1000
                    TotalOfAllYearlyBonus = TotalOfAllYearlyBonus + VestedBonus          '19-05-2010
                    '---
                    noBms = 0
                    noBms = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12   '19-05-2010 
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12         '19-05-2010

                    DURATIONmm = noBms - DOCmm                                      '28-08-2011
                    '19-05-2010     'Eg DOC=25-02-2010,TodaySt=31-08-2010,noBms=audjust date
                    If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1
                    '------------------------------------
                    DurationInMonths = DURATIONmm Mod 12                            '27-10-2013
                    DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If
                    '-----------------------------------------------------------
                    Status = DurationInYrs >= xPolTerm

                    If Not Status Then
                        ' Surrender and loan values need three rounded years here, against one in
                        ' docalculations48S.
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = TotalOfAllYearlyBonus * SVrate / 100
                            LV = SV * 0.9
                            LV = LV - (LV Mod 250)
                        Else
                            TotalOfAllYearlyBonus = 0.0
                            TotalOfAllYearlyBonus = 0.0
                            SV = 0.0
                            LV = 0.0
                        End If
                    End If
                Else
                    TotalOfAllYearlyBonus = 0.0
                    TotalOfAllYearlyBonus = 0.0
                    SV = 0.0
                    LV = 0.0
                End If

                If Not Status Then
                    ' RemainingYrs holds whole years paid, not years left; Remainingpolicyterm is
                    ' the term less those years.
                    RemainingYrs = (FUPmm - DOCmm) 'DOC spilt in Module, and DOC month is kep in DOCmm
                    RemainingYrs = RemainingYrs - (RemainingYrs Mod 12)
                    RemainingYrs = RemainingYrs / 12

                    Remainingpolicyterm = xPolTerm - RemainingYrs

                    NBMF = 0.0
                    If RemainingYrs >= 3 Then
                        FindCurrentBonusRateMB(75, xPolTerm, xPPT)         ' 09-07-2009
                        BP = (xSA * BonuscurrentRate * Remainingpolicyterm) / 1000
                        FindFABMoneyBack(xSA, xPolTerm)     '09-06-2015
                        FABamount = (xSA * FABrate) / 1000
                        ' The maturity figure adds 40% of sum assured to the FAB amount, the saved
                        ' vested bonus and the bonus for the unpaid rest of the term.
                        NBMF = ((xSA * 0.4) + FABamount + VBsavedForMaturity + BP)

                    Else
                        NBMF = 0.0
                    End If
                End If

            End If
        End If

        ' When IsMonthDivisibal and Status are both False, the first pass sets MV to NBMF and
        ' exits. Otherwise the first pass zeroes SV, LV and MV and sets PassJ, and the second pass
        ' copies NBMF, which is 0 on those paths, before exiting.
        Do
            If Status = False Then
                If Not (PassJ = False AndAlso IsMonthDivisibal) Then
                    PassJ = False
                    MV = NBMF
                End If
                Do While True
                    If IsMonthDivisibal = False Then
                        Exit Sub
                    End If

                    ' Clearing the flag makes the second pass reach Exit Sub after copying NBMF.
                    IsMonthDivisibal = False
                    Exit Do
                Loop
            End If
            Status = False
            TotalOfAllYearlyBonus = 0.0
            TotalOfAllYearlyBonus = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
            PassJ = True
        Loop While PassJ
    End Sub
End Class
