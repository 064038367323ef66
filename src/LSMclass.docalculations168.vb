' Works out surrender, loan and maturity values (SV, LV, MV) for plan 168 from status code, sum
' assured, term, premium term, mode, commencement date (xDOC) and first unpaid premium date
' (xFUP). Eligible statuses take the vested bonus from CalBonusFromTable09. Paid-up value comes
' from the share of instalments paid, is cut by a penalty near the end of the term, and is scaled
' by the rate from FindSVrate. MV is built from 40% of sum assured, FAB, the saved vested bonus
' and a bonus over the remaining years. All results go into shared class fields, and every path
' ends at label OK.
Partial Public Class LSMclass

    Public Shared Sub docalculations168(StatusCode, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)
        'Life secure-LONG TERM MYLIFE GURANTEE 2 PANALTY SCHEME
        Dim VBRVB, flgvaluesRevised, CalBSV As Boolean
        Dim VestBonus As Double, BonusDivd As Double

        BonusDivd = 0
        VBRVB = False : flgvaluesRevised = False : CalBSV = False
        VestBonus = 0
        Dim DOCmonths, monthfromtoday As Integer, fln_months As Integer, FUPmm As Integer
        Dim IMD As Double, FABAmt As Double


        ' Commencement month April or later gives "A", earlier months give "J"; the result is
        ' passed to the bonus table lookup.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"
        ' Other statuses zero every value. At OK, CalBSV is still False, so MV takes BonusDivd,
        ' which is 0.
        If CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33" Then
            CalBonusFromTable09(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = VestedBonus
        Else
            VestedBonus = 0 : VestBonus = 0
            SV = 0 : LV = 0 : MV = 0
            GoTo OK
        End If

        monthfromtoday = 0
        ' Both dates become absolute month counts. xFUP is read as MM/YYYY and xDOC as DD/MM/YYYY.
        FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
        If xMode = "Y" Then
            monthfromtoday = 12
        ElseIf xMode = "H" Then
            monthfromtoday = 6
        ElseIf xMode = "Q" Then
            monthfromtoday = 3
        ElseIf xMode = "M" Then
            monthfromtoday = 1
        End If
        ' Values are only worked out when the paid span falls on a premium due date for the mode.
        ' Otherwise SV, LV and MV stay 0, because MV is skipped at OK.
        CalBSV = ((FUPmm - DOCmm) Mod monthfromtoday) <> 0
        If CalBSV = True Then SV = 0 : LV = 0 : MV = 0
        If CalBSV = False Then
            If (FUPmm - DOCmm) >= 36 Then
                ' Example: 60 months paid, yearly mode, SA 100000, PPT 10 gives 5*100000/10 =
                ' 50000.
                VestBonus = CInt((((FUPmm - DOCmm) / monthfromtoday) * xSA) / ((xPPT * 12) / monthfromtoday))
                VestBonus = VestBonus + VestedBonus
                'NEW CODE 15/1/06----------------------------------------------------------
                Dim today As Integer = 0
                today = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12      'Changed for 2006 Dt 01/08/2006 ---
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                DURATIONmm = today - DOCmm
                ' A day of month earlier than the commencement day means the current month is not
                ' complete, so it is not counted.
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid((xDOC), 1, 2)) Then DURATIONmm = DURATIONmm - 1
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                ' The spare months are rounded: 4 to 8 add half a year, 9 to 11 add a whole year.
                ' For example, 57 months becomes 5 years.
                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs = DurationInYrs + 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs = DurationInYrs + 1
                End If
                ' '-------------------------------------------------------------
                flgvaluesRevised = DurationInYrs >= xPolTerm

                If flgvaluesRevised = False Then
                    If DurationInYrs >= 3 Then   'Changed for 2006 Dt 01/08/2006 --
                        ' Exact whole-year gaps of 3, 2 or 1 years to term take 20%, 40% or 60% of
                        ' SA. Half-year durations match none of them.
                        If (xPolTerm - DurationInYrs) = 3 Then VestBonus = VestBonus - xSA * 0.2
                        If (xPolTerm - DurationInYrs) = 2 Then VestBonus = VestBonus - xSA * 0.4
                        If (xPolTerm - DurationInYrs) = 1 Then VestBonus = VestBonus - xSA * 0.6
                        FindSVrate(xPolTerm, DurationInYrs)
                        SV = (VestBonus * SVrate) / 100
                        LV = SV * 0.9
                        ' Rounds down to a multiple of 250. For example, SV 40100 gives 36090,
                        ' which becomes 36000.
                        LV = LV - (LV Mod 250)
                    Else
                        VestBonus = 0 : VestedBonus = 0
                        SV = 0 : LV = 0
                    End If
                End If
            Else
                VestBonus = 0 : VestedBonus = 0
                SV = 0 : LV = 0
            End If
            ' --------------------*LSM-168-FUTURAW-BOUNUS-FAB*-------------------
            If flgvaluesRevised = False Then
                ' Whole years between commencement and first unpaid premium.
                DOCmonths = FUPmm - DOCmm
                DOCmonths = DOCmonths - DOCmonths Mod 12
                DOCmonths = DOCmonths / 12
                fln_months = xPolTerm - DOCmonths
                BonusDivd = 0
                If DOCmonths >= 1 Then
                    ' At least one full year must be paid, otherwise MV is 0.
                    FindCurrentBonusRate(168, xPolTerm, xPPT)
                    ' ----------------NEW CHANGE AS PER MAIL DT--18/7/2005---------------
                    IMD = (xSA * BonuscurrentRate * fln_months) / 1000
                    FindFAB(xSA, xPolTerm)
                    FABAmt = (xSA * FABrate) / 1000
                    BonusDivd = (xSA * 0.4) + FABAmt + VBsavedForMaturity + IMD    '0.40 --> (30+10) Changed for 2006 Dt 01/08/2006 ---------------------------------------
                    ' -------------------------------------------------------------------------------
                Else
                    BonusDivd = 0
                End If
            End If
        End If
        ' -------------------------------------------------------------
OK:     If flgvaluesRevised = False Then
            ' CalBSV True (an off-cycle xFUP) leaves MV at 0. VBRVB is True only after the reset
            ' below.
            If VBRVB = True OrElse CalBSV = False Then
                VBRVB = False
                MV = BonusDivd
            End If
            CalBSV = False
            Exit Sub
        End If

        ' Duration at or past term: everything is zeroed and control goes back to OK once. That
        ' sets MV to BonusDivd, which is still 0 on this path.
        flgvaluesRevised = False
        VestBonus = 0 : VestedBonus = 0
        SV = 0 : LV = 0
        MV = 0
        VBRVB = True : GoTo OK
    End Sub


End Class
