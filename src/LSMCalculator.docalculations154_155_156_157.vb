' Works out the bonus, surrender, loan and FABvalue figures for one policy and then stores and
' redisplays them. The commencement date (xDOC) and today's date are read by character position as
' day, month and year. The first-unpaid date (xFUP) is read as month and year. Both are turned
' into month counts, and the paid gap between them drives every branch. FindPaidUpFactorMB and
' FindSVrate fill the form-level PaidUpFactorMB and SVrate just before these are read. The results
' go through the shared VestedBonus, SV, LV and MV fields into DoUpdatePolmasWithvalues, and
' ShowData follows.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub docalculations154_155_156_157(xPol, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)
        Dim FABvalue As Double
        Dim SURR As Boolean = False
        Dim PolicyTermOver As Boolean = False
        Dim CalculationDone As Boolean = False
        Dim IllegalTermPlusPPT As Boolean = False
        Dim TotalBonus As Double = 0
        Dim FABC, ADMA As Double

        ' A commencement month of 4 or later gives "A". Earlier months give "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then '01022007
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' Only these status codes are calculated. Any other status zeroes the shared values, still
        ' counts as a valid gap and is saved further down with FABvalue at 0.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0 '10072009
            TotalBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' A plan code beginning with "0" keeps only its second and third characters.
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2) '21012008

            '..Dont allow calculations only for those with FUP=DOC in terms of MM and also all those policies 
            ' for which premium is not an integral whole number, e.g. for PPT=15, Premium%3<>0
            Dim ModeFactor As Integer = 0
            ' Dates become month counts as month plus year times 12, e.g. month 3 of 2010 gives 3
            ' + 24120 = 24123.
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            If xMode = "Y" Then ModeFactor = 12 _
            Else If xMode = "H" Then ModeFactor = 6 _
            Else If xMode = "Q" Then ModeFactor = 3 _
            Else If xMode = "M" Then ModeFactor = 1
            ' The paid gap must be a whole number of instalments. For quarterly mode, a 24-month
            ' gap passes (24 Mod 3 = 0), while 25 months is flagged and nothing is saved.
            If (FUPmm - DOCmm) Mod ModeFactor = 0 Then IllegalTermPlusPPT = False Else IllegalTermPlusPPT = True 'yes
            If IllegalTermPlusPPT = False Then

                If (FUPmm - DOCmm) >= 36 Then '16122008
                    ' This drops the leftover months to get whole paid years, e.g. 40 months gives
                    ' (40 - 4) / 12 = 3.
                    Dim FUPminusDOCinYrs = FUPmm - DOCmm : FUPminusDOCinYrs = (FUPminusDOCinYrs - (FUPminusDOCinYrs Mod 12)) / 12

                    '10072009
                    FindPaidUpFactorMB(xPlanCode, FUPminusDOCinYrs)
                    TotalBonus = (xSA * PaidUpFactorMB) / 1000
                    ' For example, SA 100000 with 3 paid years gives 100000 * 65 / 1000 * 3 =
                    ' 19500.
                    VestedBonus = (xSA * 65 / 1000) * (FUPminusDOCinYrs)
                    ' This copy survives the zeroing below, so FABvalue still includes it when the
                    ' duration is under 3 years.
                    VBsavedForMaturity = VestedBonus
                    '(2) surrender value calculation
                    TotalBonus = TotalBonus + VestedBonus

                    '.......Only allow to calculate sv for those with duration less than 3 years ONLY FOR 154 (DUEJAN2011)
                    Dim TodayMM As Integer = 0
                    TodayMM = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)

                    DURATIONmm = TodayMM - DOCmm

                    'adjustment
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm -= 1
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    ' A remainder of 4 to 8 months adds half a year, and 9 to 11 months adds a
                    ' full year. For example, 40 months gives 3 with 4 left over, so 3.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then DurationInYrs += 0.5 _
                    Else If DurationInMonths > 8 Then DurationInYrs += 1
                    ' Once the term is reached, both the surrender and FABvalue steps are skipped
                    ' and the values are cleared further down.
                    If DurationInYrs >= xPolTerm Then PolicyTermOver = True Else PolicyTermOver = False
                    If PolicyTermOver = False Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = TotalBonus * SVrate / 100
                            LV = SV * 0.9
                            ' LV is 90% of SV rounded down to a multiple of 250. For example, SV
                            ' 10100 gives 9090, which becomes 9000.
                            LV = LV - LV Mod 250
                        Else
                            TotalBonus = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                    '.......No SV for those with term ON-OR-ABOVE FOR 136-154 (DUEJAN2011)
                Else
                    TotalBonus = 0 '10072009
                    VestedBonus = 0
                    VBsavedForMaturity = 0
                    SV = 0
                    LV = 0
                End If

                If PolicyTermOver = False Then '02/2011 ONLY CALCULATE FABC FOR ALL BELOW ON-OR-ABOVE 154
                    '(3)FABC value calculation '10072009
                    Dim tFupm = FUPmm - DOCmm
                    Dim FUPminusDOCinYrs = tFupm - (tFupm Mod 12) : FUPminusDOCinYrs = FUPminusDOCinYrs / 12
                    Dim YetToGoInYrs As Integer = xPolTerm - FUPminusDOCinYrs
                    FABvalue = 0
                    ' With under 3 paid years, SURR is set when the first-unpaid month count is
                    ' below month 6 of the previous calendar year. FABvalue is then left at 0.
                    If FUPminusDOCinYrs < 3 Then If FUPmm < (Today.Year * 12 - 6) Then SURR = True Else SURR = False Else SURR = False
                    If SURR = False Then
                        BonuscurrentRate = 65
                        ADMA = (xSA * BonuscurrentRate * YetToGoInYrs) / 1000
                        ' xPlanCode is compared numerically here, so the leading-zero strip above
                        ' matters.
                        If xPlanCode = 154 Then FABrate = 120 Else If xPlanCode = 155 Then FABrate = 100 Else If xPlanCode = 156 Then FABrate = 70 Else If xPlanCode = 157 Then FABrate = 70 '19012008 'we skip 150
                        FABC = (xSA * FABrate) / 1000
                        FABvalue = xSA * 0.4 + FABC + VBsavedForMaturity + ADMA
                    End If
                End If
            End If

        End If
        '---------------------
        If SURR = True Then
            SURR = False
            FABvalue = 0
            CalculationDone = True
        End If
        ' The policy term box gets focus, but the zeroed values are still saved below.
        If PolicyTermOver = True Then
            PolicyTermOver = False
            txtPolTerm.Focus()
            TotalBonus = 0 : VestedBonus = 0 : SV = 0 : LV = 0 : MV = 0
            CalculationDone = True
        End If
        ' A valid instalment gap, or a finished special case, triggers the save and redisplay.
        If CalculationDone = True Or IllegalTermPlusPPT = False Then
            CalculationDone = False
            DoUpdatePolmasWithvalues(xPol, VestedBonus, TotalBonus, SV, LV, FABvalue)
            ShowData(xPol) '17122008
        End If
        If IllegalTermPlusPPT = True Then
            IllegalTermPlusPPT = False
            ' For an invalid gap nothing is saved, and focus moves to the commencement date box.
            txtDOC.Focus()
        End If
    End Sub

    '****************************************************

End Class
