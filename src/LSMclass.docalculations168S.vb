' Computes surrender (SV), loan (LV) and maturity (MV) values for plan 168 from the policy's
' status, dates, sum assured and term, and writes them to shared fields. The helper routines
' called here each set a shared value that a later line reads: the bonus follow-up date, the
' vested bonus, the surrender-value rate, the current bonus rate and the FAB rate. Today's date
' and DOC are read as fixed-position text, with the day at 1–2, the month at 4–5 and the year at
' 7–10.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.VisualBasic
Partial Public Class LSMclass

#Region "    168S VARIABLES     "


    'FINAL USED VAR 


#End Region
#Region "  168S Maturity CALCULATIONS       "


    Public Shared Sub docalculations168S(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)


        Dim t As Double = 0.0
        Dim vb As Double = 0.0
        Dim recoveredMonths As Integer
        Dim yearsDIFF As Integer
        Dim Monthsdiff As Integer


        Dim fab As Double
        Dim vbn As Double
        'bonus cal FUP ON 01-01ww- yyyyy
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            ' A commencement month of 4 or later gives A, otherwise J; the flag goes to the bonus
            ' table lookup.
            AorJ = "A"
        Else
            AorJ = "J"
        End If




        ' Only these six status codes get values. Any other code zeroes SV and LV, and MV ends as
        ' t, which is zero.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            vb = 0
            vb = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' This call sets FUPforBonusCal, which replaces the passed follow-up date. The next
            ' call sets VestedBonus, which is saved for the maturity total.
            CalFUPforBonusCalculation(xPolTerm, xDOC)
            xFUP = FUPforBonusCal
            CalBonusFromTable09(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = VestedBonus
            ' FUP is read with the month at positions 1–2 and the year at 4–7, unlike DOC.
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            vb = xSA
            vb += VestedBonus
            recoveredMonths = 0
            recoveredMonths = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            DURATIONmm = recoveredMonths - DOCmm


            ' A month that is not yet complete is not counted.
            If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                DURATIONmm = DURATIONmm - 1
            End If

            ' Rounds to half years. For example, 29 months is 2 years with 5 left over, giving
            ' 2.5; 33 months leaves 9, giving 3.
            DurationInMonths = DURATIONmm Mod 12
            DurationInYrs = DURATIONmm - (DURATIONmm Mod 12)
            DurationInYrs = DurationInYrs / 12
            If DurationInMonths > 3 And DurationInMonths < 9 Then
                DurationInYrs = DurationInYrs + 0.5
            Else
                If DurationInMonths > 8 Then
                    DurationInYrs = DurationInYrs + 1
                End If
            End If

            If DurationInYrs >= xPolTerm Then
                vb = 0
                vb = 0
                SV = 0
                LV = 0
                MV = 0
            Else
                If DurationInYrs >= 1 Then
                    ' With 3, 2 or 1 years left, 20%, 40% or 60% of the sum assured is taken off.
                    If xPolTerm - DurationInYrs = 3 Then vb = vb - (xSA * 0.2)
                    If xPolTerm - DurationInYrs = 2 Then vb = vb - (xSA * 0.4)
                    If xPolTerm - DurationInYrs = 1 Then vb = vb - (xSA * 0.6)
                    FindSVrate(xPolTerm, DurationInYrs)

                    SV = vb * SVrate / 100
                    LV = SV * 0.9
                    ' LV is 90% of SV rounded down to a multiple of 250. For example, SV 10,100
                    ' gives 9,090, which becomes 9,000.
                    LV = LV - (LV Mod 250)
                Else
                    vb = 0
                    vb = 0
                    SV = 0
                    LV = 0
                End If


                'FIND VBn
                'first we need past number of premium from end of reserve month
                yearsDIFF = FUPmm - DOCmm  'complete years
                ' Whole years between DOC and FUP; Monthsdiff then holds the years remaining in
                ' the term.
                yearsDIFF = yearsDIFF - (yearsDIFF Mod 12)
                yearsDIFF = yearsDIFF / 12

                Monthsdiff = xPolTerm - yearsDIFF   'Past yers duration'

            t = 0
            'fab
                If yearsDIFF >= 1 Then

                    ' Sets BonuscurrentRate, a rate per thousand of the sum assured.
                    FindCurrentBonusRate(168, xPolTerm, xPolTerm)
                    If Monthsdiff < xPolTerm Then
                        If vb = 0 Then vb = xSA * BonuscurrentRate * (xPolTerm - Monthsdiff) / 1000
                    End If

                    vbn = xSA * BonuscurrentRate * Monthsdiff / 1000
                    FindFAB(xSA, xPolTerm)
                    fab = xSA * FABrate / 1000
                    ' The maturity total is 40% of the sum assured, plus FAB, plus the vested
                    ' bonus, plus the bonus for the remaining years.
                    t = (xSA * 0.4) + fab + VBsavedForMaturity + vbn

                else
                    t = 0

                End If

            End If
        End If

        MV = t
    End Sub
#End Region
End Class
