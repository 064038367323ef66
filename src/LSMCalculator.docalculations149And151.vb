Option Strict Off
Option Explicit On
Imports System.Data.SQLite

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    '--------------------------new code as on 6/07/2017---

    '------------------------------------

    ''' <summary>
    ''' Plan 149 values. The results are left in VestedBonus, SV and LV and are written to the
    ''' policy record by the loop at the end.
    ''' </summary>
    Private Sub docalculations149(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim TotalBonus As Double
        TotalBonus = 0
        Dim ShowEra1 As Boolean, ShowEra2 As Boolean, ShowEra3 As Boolean
        Dim CheckMisMatch As Boolean, ShowEra5 As Boolean
        Dim Period As Double
        Period = 0

        ShowEra1 = False
        ShowEra2 = False
        ShowEra3 = False
        CheckMisMatch = False
        ShowEra5 = False

        Dim ModeMonths As Integer, ToBePaidBonuses As Integer
        Dim ExpectedDateofMaturity As Date, ExpectedDateofMaturitymm As Integer
        Dim FABontus As Double

        '####################### CALCULATION OF BONUS PAY TO THIS POLICY #############
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            ' A DOC month of 4 or later selects "A", and earlier months select "J".
            AorJ = "A" 'AUG
        Else
            AorJ = "J" 'JAN
        End If


        ' For any other status every value is zeroed. All flags stay false, so the loop at the end
        ' saves those zeros.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            TotalBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If
            CalBonusFromTable06(xSA, xPPT, xDOC, xFUP, AorJ, xPPT)
            ' VestedBonus is copied before the branches below can zero it, so the maturity reserve
            ' still includes it.
            VBsavedForMaturity = VestedBonus 'save for maturity

            '===========================================================
            '- FUPmm is given by "CInt((Val(Mid(Me.txtFUP, 1, 2)) + (Val(Mid(Me.txtFUP, 4, 4)) * 12)))"
            '- DOCmm is given by "CInt((Val(Mid(Me.txtDOC, 4, 2)) + (Val(Mid(Me.txtDOC, 7, 4)) * 12)))"
            '- DURATIONmm is difference between "FUPmm and DOCmm" Converted to YY.mmdd 
            '  ie its given by "CInt(FUPmm - DOCmm)" in months
            '===========================================================
            ModeMonths = 0
            ' xFUP is read as mm/yyyy and xDOC as dd/mm/yyyy, both as month counts. For example,
            ' 04/2020 gives 4 + 2020*12 = 24244.
            FUPmm = CInt((Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)))
            DOCmm = CInt((Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)))

            ' xMode must be Y, H, Q or M, because ModeMonths is the divisor in the Mod below.
            If xMode = "Y" Then
                ModeMonths = 12
            ElseIf xMode = "H" Then
                ModeMonths = 6
            ElseIf xMode = "Q" Then
                ModeMonths = 3
            ElseIf xMode = "M" Then
                ModeMonths = 1
            End If
            '==============================================
            CheckMisMatch = (FUPmm - DOCmm) Mod ModeMonths <> 0  'check for mis-meatch
            ' FUP must fall a whole number of modes after DOC. If it does not, nothing is computed
            ' and the record is not saved.
            If Not (CheckMisMatch) Then
                '#################### TO GET BONUS PAYABLE ##########################
                If (FUPmm - DOCmm) >= 36 Then
                    ' This is SA times the share of all premiums paid. For example, 39 months
                    ' paid, PPT 12 and SA 100000 give 39/144 * 100000, which CInt rounds to 27083.
                    ' Any valid mode gives the same result.
                    TotalBonus = CInt((((FUPmm - DOCmm) / ModeMonths) * xSA) / ((xPPT * 12) / ModeMonths))
                    TotalBonus = TotalBonus + VestedBonus


                    'of all bonuses in case where SV is NOT applicable and ExpecMat is NOT reached
                    ToBePaidBonuses = 0
                    ' This holds today's date as a month count, in the same form as DOCmm.
                    ' txttoday is read as dd/mm/yyyy.
                    ToBePaidBonuses = CInt(Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12))
                    DOCmm = CInt((Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)))
                    DURATIONmm = ToBePaidBonuses - DOCmm
                    ' A month counts only once today's day reaches the DOC day, so an incomplete
                    ' last month is dropped.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    ' A leftover of 0-3 months adds nothing, 4-8 adds half a year and 9-11 adds a
                    ' full year. For example, 43 months gives 3 + 7/12, which becomes 3.5.
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If

                    ' Once the premium term is reached, no SV or reserve is worked out. The loop
                    ' at the end then saves zeros.
                    ShowEra1 = DurationInYrs >= xPPT

                    If Not (ShowEra1) Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPPT, DurationInYrs) 'sets SVRate if Exist
                            SV = TotalBonus * SVrate / 100
                            LV = SV * 0.9 'maximum Loan Value = 90% of SV
                            ' The loan value is rounded down to a multiple of 250. For example, SV
                            ' 20123 gives 18110.7, which rounds to 18000.
                            LV = LV - (LV Mod 250)
                        Else
                            TotalBonus = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    TotalBonus = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                'Show Value if not SV Payable unless none
                If Not (ShowEra1) Then
                    '############ TO GET RESERVE VALUE 1 ##################################
                    '    Here's how to determine MODE MONTHS - SA = FUP - DOC
                    '    the division of SA to 12 gives the Last Premium Mode No. In MM
                    '    The contonuation of "(SA/12)+1"  gives all previous Modes (each as no)  
                    '    until the one at DOC ie no.1 in year of entry. Note that SA is not in YY,MM
                    '    This continuation also gives the bonus MODES (each as no) from the last 
                    '    paid mode to that at SV is reached which is 12 or 16 or 20 (by PPT in years)
                    '    But it has nothing to do with THE DURATION_MM or YEARMODE of setting SVRate
                    ' ###################### MM = YY x 12 ######## YY = mm / 12 #############
                    ' ################# DM = (FUP - DOC) #############################

                    Dim ExpDOCinYrs As Integer
                    Dim UnPaidTerm As Integer, FirstUnPaidBonus As Double

                    ' These are whole years paid, floored. For example, 39 months gives 36, which
                    ' gives 3.
                    ExpDOCinYrs = FUPmm - DOCmm
                    ExpDOCinYrs = ExpDOCinYrs - (ExpDOCinYrs Mod 12)
                    ExpDOCinYrs = CInt(ExpDOCinYrs / 12)
                    ' UnPaidTerm is the number of premium years still due. It is used to project
                    ' the bonuses not yet earned.
                    UnPaidTerm = CInt(xPPT - ExpDOCinYrs)  'OK
                    Period = 0
                    ExpectedDateofMaturity = Today()
                    ' This is Year*12, which the month arithmetic reads as month 12 of the year
                    ' before. With today in 2024 the limit below is 24288 - 6 = 24282, which is
                    ' 06/2023, so only an FUP before June of last year counts as lapsed here.
                    ExpectedDateofMaturitymm = (ExpectedDateofMaturity.Year) * 12
                    ' With 3 or more years paid, a lapsed FUP saves TotalBonus as Period; with
                    ' fewer, it saves Period as 0.
                    If ExpDOCinYrs >= 3 Then 'see CHECK
                        ShowEra2 = FUPmm < (ExpectedDateofMaturitymm - 6) 'By 6 months
                    Else
                        ShowEra3 = FUPmm < (ExpectedDateofMaturitymm - 6) 'By 6 months
                    End If

                    If Not (ShowEra3) Then
                        If Not (ShowEra2) Then
                            FindCurrentBonusRate(149, xPPT, xPPT) 'set a value of = BonuscurrentRate
                            ' The rate is per thousand of SA for each unpaid year. For example, SA
                            ' 100000 at rate 70 over 9 years gives 63000.
                            FirstUnPaidBonus = ((xSA * BonuscurrentRate) * UnPaidTerm) / 1000
                            '###################### TO GET RESERVE VALUE 2 #########################
                            FindFAB(xSA, xPPT) 'sets FABrate if Exist
                            FABontus = (xSA * FABrate) / 1000
                            '###################### TO GET RESERVE VALUE #########################
                            Period = ((xSA + FABontus) + VBsavedForMaturity) + FirstUnPaidBonus 'VBsavedForMaturity = VestedBonus
                        End If
                    End If
                End If
            End If
        End If

        ' Each flag set above is cleared once and the loop repeats, so at most one save happens.
        ' With ShowEra3 it saves with Period 0, with ShowEra2 it saves with Period = TotalBonus,
        ' and with ShowEra1 it saves every value as 0 and moves focus to txtPolTerm. A mode
        ' mismatch saves nothing and moves focus to txtDOC.
        Do
            If Not (ShowEra3) Then
                Do
                    If Not (ShowEra2) Then
                        Do
                            If Not (ShowEra1) Then
                                If ShowEra5 OrElse Not (CheckMisMatch) Then
                                    ShowEra5 = False
                                    DoUpdatePolmasWithvalues(xPol, VestedBonus, TotalBonus, SV, LV, Period)
                                    ShowData(xPol)
                                End If
                                If CheckMisMatch Then
                                    CheckMisMatch = False
                                    txtDOC.Focus()
                                End If
                                Exit Sub
                            End If
                            ShowEra1 = False
                            txtPolTerm.Focus()
                            TotalBonus = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                            MV = 0
                            ShowEra5 = True
                        Loop While ShowEra5
                    End If
                    ShowEra2 = False
                    Period = TotalBonus
                    ShowEra5 = True
                Loop While ShowEra5
            End If
            ShowEra3 = False
            Period = 0
            ShowEra5 = True
        Loop While ShowEra5
    End Sub

    ''' <summary>
    ''' Plan 151 values. They are worked out as in docalculations149, but the vested bonus is
    ''' computed here and there is no lapse check.
    ''' </summary>
    Private Sub docalculations151(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim TotalBonus As Double
        TotalBonus = 0

        Dim ShowEra1 As Boolean, ShowEra3 As Boolean, CheckMisMatch As Boolean
        Dim Period As Double

        ShowEra1 = False
        ShowEra3 = False
        CheckMisMatch = False
        Period = 0

        Dim ModeMonths As Integer, YrsPaidBonuses As Integer
        Dim PaidBonuses2 As Integer
        Dim FABontus As Double
        '####################### CALCULATION OF BONUS PAY TO THIS POLICY #############
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A" 'AUG
        Else
            AorJ = "J" 'JAN
        End If


        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            TotalBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' This field is shared with docalculations149 and must be reset here. Otherwise a
            ' vested bonus from an earlier plan 149 run would end up in Period whenever this run
            ' stays under 36 months.
            VBsavedForMaturity = 0


            '===========================================================
            '- FUPmm is given by "CInt((Val(Mid(Me.txtFUP, 1, 2)) + (Val(Mid(Me.txtFUP, 4, 4)) * 12)))"
            '- DOCmm is given by "CInt((Val(Mid(Me.txtDOC, 4, 2)) + (Val(Mid(Me.txtDOC, 7, 4)) * 12)))"
            '- DURATIONmm is difference between "FUPmm and DOCmm" Converted to YY.mmdd 
            '  ie its given by "CInt(FUPmm - DOCmm)" in months
            '===========================================================

            ModeMonths = 0
            FUPmm = CInt((Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)))
            DOCmm = CInt((Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)))

            If xMode = "Y" Then
                ModeMonths = 12
            ElseIf xMode = "H" Then
                ModeMonths = 6
            ElseIf xMode = "Q" Then
                ModeMonths = 3
            ElseIf xMode = "M" Then
                ModeMonths = 1
            End If
            '##########################################################
            CheckMisMatch = (FUPmm - DOCmm) Mod ModeMonths <> 0  'check for mis-meatch
            If Not (CheckMisMatch) Then
                '#################### TO GET BONUS PAYABLE ##########################
                If (FUPmm - DOCmm) >= 36 Then
                    ' These are whole years paid, floored like ExpDOCinYrs below. 42 months
                    ' gives 3 years, 54 months gives 4, and 66 months gives 5.
                    YrsPaidBonuses = (FUPmm - DOCmm) \ 12 ' NOT DURATION IN YY_MM STD
                    TotalBonus = CInt((((FUPmm - DOCmm) / ModeMonths) * xSA) / ((xPPT * 12) / ModeMonths))
                    ' The bonus is 70 per thousand of SA for each year paid. For example, SA
                    ' 100000 over 4 years gives 28000.
                    VestedBonus = (((xSA * 70) * YrsPaidBonuses) / 1000)
                    VBsavedForMaturity = VestedBonus
                    TotalBonus = TotalBonus + VestedBonus
                    '--------------------------------

                    'of all bonuses in case where SV is NOT applicable and ExpecMat is NOT reached
                    PaidBonuses2 = 0
                    PaidBonuses2 = CInt(Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12))
                    DOCmm = CInt((Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)))
                    DURATIONmm = PaidBonuses2 - DOCmm
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If
                    ShowEra1 = DurationInYrs >= xPPT

                    If Not (ShowEra1) Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPPT, DurationInYrs) 'sets SVRate if Exist
                            SV = TotalBonus * SVrate / 100
                            LV = SV * 0.9 'maximum Loan Value = 90% of SV
                            LV = LV - (LV Mod 250)
                        Else
                            TotalBonus = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    TotalBonus = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                'Show Value if not SV Payable unless none
                If Not (ShowEra1) Then
                    '############ TO GET RESERVE VALUE 1 ##################################

                    '    Here's how to determine MODE MONTHS - SA = FUP - DOC
                    '    the division of SA to 12 gives the Last Premium Mode No. In MM
                    '    The contonuation of "(SA/12)+1"  gives all previous Modes (each as no)  
                    '    until the one at DOC ie no.1 in year of entry. Note that SA is not in YY,MM
                    '    This continuation also gives the bonus MODES (each as no) from the last 
                    '    paid mode to that at SV is reached which is 12 or 16 or 20 (by PPT in years)
                    '    But it has nothing to do with THE DURATION_MM or YEARMODE of setting SVRate
                    ' ###################### MM = YY x 12 ######## YY = mm / 12 #############
                    ' The line below is to avoid -ve values as it is best used in years rather than 
                    ' Year.mmdd to avoid - allowance for months not given
                    Dim ExpDOCinYrs As Integer
                    Dim UnPaidTerm As Integer
                    ExpDOCinYrs = FUPmm - DOCmm
                    ExpDOCinYrs = ExpDOCinYrs - (ExpDOCinYrs Mod 12)
                    ExpDOCinYrs = CInt(ExpDOCinYrs / 12)

                    UnPaidTerm = CInt(xPPT - ExpDOCinYrs)  'OK
                    Period = 0

                    Dim FirstUnPaidBonus As Double
                    ' This plan has no lapse test, so Period is 0 under 3 paid years whatever the
                    ' FUP.
                    If ExpDOCinYrs >= 3 Then 'see CHECK
                        '################ TO GET RESERVE VALUE 2 ################################
                        BonuscurrentRate = 70
                        ' The rate is fixed at 70 here, the same rate used for the vested bonus
                        ' above.
                        FirstUnPaidBonus = ((xSA * BonuscurrentRate) * UnPaidTerm) / 1000
                        '###################### TO GET RESERVE VALUE #########################
                        FindFAB(xSA, xPPT) 'sets FABrate if Exist
                        FABontus = (xSA * FABrate) / 1000
                        FABontus = 0
                        '###################### TO GET RESERVE VALUE #########################
                        Period = ((xSA + FABontus) + VBsavedForMaturity) + FirstUnPaidBonus
                    Else
                        Period = 0
                    End If
                End If
            End If
        End If

        ' ShowEra3 only drives the repeat here. With ShowEra1, every value is zeroed and saved,
        ' and focus moves to txtPolTerm.
        Do
            If Not (ShowEra1) Then
                If ShowEra3 OrElse Not (CheckMisMatch) Then
                    ShowEra3 = False
                    DoUpdatePolmasWithvalues(xPol, VestedBonus, TotalBonus, SV, LV, Period)
                    ShowData(xPol)
                End If

                If CheckMisMatch Then
                    CheckMisMatch = False
                    txtDOC.Focus()
                End If
                Exit Sub
            End If
            ShowEra1 = False
            txtPolTerm.Focus()
            TotalBonus = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            ShowEra3 = True
        Loop While ShowEra3


    End Sub

End Class
