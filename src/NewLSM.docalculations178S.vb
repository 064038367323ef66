' Computes bonus, paid-up, SV, LV and MV figures for one policy and writes them to the form's text
' boxes. It validates the premium-paying term against the policy term, then calls
' CalBonusFromTable10, FindSVrate, FindCurrentBonusRate and FindFAB, each before reading the
' shared field it fills (vestedbonus, svRATE, BonuscurrentRate, FABrate). A failed term check on
' the PPT 6 path, or in the later check, jumps to Finish and leaves the text boxes unchanged. A
' status of "Others" zeroes every figure instead.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations178S(ByVal xPol As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object)
        Dim remainingYears, completedYears As Integer
        Dim adjustment As Double
        Dim paidUpValue As Double
        Dim fupMonths, docMonths As Integer
        Dim elapsedMonths, surrenderMonths, yearsCompleted As Double
        Dim remainderMonths As Integer
        Dim currentMonth, currentYear As String
        Dim currentDate As Date
        Dim fabAmount, reversionaryBonus As Double

        ' Uses the month at characters 4–5 of xDOC; months 4 to 12 give "A" and months 1 to 3 give
        ' "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' PPT values other than 1, 6, 10, 15 and 20 skip validation and go straight to
        ' CalculateValues.
        If CmbStatusCode.Text <> "Others" Then
            If xPPT = 6 Then
                If xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20 Then GoTo CalculateValues
                MsgBox("pol=" & xPol & "ppt =6 " & "Pol. term should be 15/20/25" & "It is =" & xPolTerm, MsgBoxStyle.Information, m.strCompany)
                GoTo Finish
            ElseIf xPPT = 10 Or xPPT = 15 Or xPPT = 20 Then
                xPolTerm = xPPT
            ElseIf xPPT = 1 Then
                If xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20 Then GoTo CalculateValues
                MsgBox("Policy Term Wrong: Pol No=" & xPol, MsgBoxStyle.Information, m.strCompany)
                vestedbonus = 0
                paidUpValue = 0
                SV = 0
                LV = 0
                MV = 0
                GoTo ShowValues
            End If
CalculateValues:
            currentDate = Today
            currentMonth = CStr(currentDate.Month)
            currentDate = Today
            currentYear = CStr(currentDate.Year)
            If currentMonth.Length < 2 Then currentMonth = "0" & currentMonth
            ' Replaces the passed xFUP with today's month in "MM/YYYY" form, so 3 March 2024
            ' becomes "03/2024".
            xFUP = currentMonth & "/" & currentYear
            CalBonusFromTable10(xSA, xPolTerm, xDOC, xFUP, AorJ, xPolTerm)
            VBsavedForMaturity = vestedbonus
            ' Months are counted as month + year × 12, so "03/2024" gives 3 + 24288 = 24291.
            fupMonths = CInt(Math.Round(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12))
            docMonths = CInt(Math.Round(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12))
            currentMonth = CStr(CInt(Math.Round(Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12)))
            m.docMM = CStr(CInt(Math.Round(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)))
            elapsedMonths = CDbl(currentMonth) - CDbl(m.docMM)
            ' Drops the current month from the count when today's day of month is earlier than the
            ' commencement day.
            If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then elapsedMonths = elapsedMonths - 1
            surrenderMonths = elapsedMonths
            If surrenderMonths < 12 Then
                SV = SinglePremiumAmount * 0.7
            ElseIf surrenderMonths > 11 And surrenderMonths < 24 Then
                SV = SinglePremiumAmount * 0.75
            ElseIf surrenderMonths > 23 And surrenderMonths < 37 Then
                SV = SinglePremiumAmount * 0.85
            End If
            ' Rounds elapsed months to half-years: 29 months gives 2 whole years, and the
            ' remainder of 5 adds 0.5 for 2.5. A remainder of 9 to 11 adds a full year.
            yearsCompleted = (elapsedMonths - elapsedMonths Mod 12) / 12
            remainderMonths = CInt(Math.Round(elapsedMonths Mod 12))
            If remainderMonths > 3 And remainderMonths < 9 Then
                yearsCompleted = yearsCompleted + 0.5
            ElseIf remainderMonths > 8 Then
                yearsCompleted = yearsCompleted + 1
            End If
            paidUpValue = CDbl(xSA)
            paidUpValue = paidUpValue + vestedbonus
            FindSVrate(xPolTerm, yearsCompleted)
            SV = Math.Round(paidUpValue * svRATE / 100)
            LV = SV * 0.9
            ' Rounds LV down to a multiple of 250: an SV of 10100 gives 9090, which becomes 9000.
            LV = LV - LV Mod 250
            ' Counts whole years between commencement and today. For example, 30 months becomes
            ' 24, which gives 2.
            completedYears = fupMonths - docMonths
            completedYears = completedYears - completedYears Mod 12
            completedYears = CInt(Math.Round(completedYears / 12))
            remainingYears = CInt(xPolTerm - completedYears)
            adjustment = 0

            ' Fewer than three completed years leaves MV as it was before this call.
            If completedYears >= 3 Then
                If Not (xPPT = 10 Or xPPT = 15 Or xPPT = 20) Then
                    If xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20 Then GoTo MaturityValue
                    MsgBox("Pl Rectifiy policy term to be 10 or 15 or 20.", MsgBoxStyle.Information, m.strCompany)
                    GoTo Finish
                Else
                    xPolTerm = xPPT
                End If
MaturityValue:
                FindCurrentBonusRate(178, xPolTerm, xPolTerm)
                reversionaryBonus = CDbl(xSA * BonuscurrentRate * remainingYears / 1000)
                FindFAB(xSA, xPPT)
                fabAmount = CDbl(xSA * FABrate / 1000)
                ' The two xSA terms cancel, so MV is fabAmount + VBsavedForMaturity +
                ' reversionaryBonus.
                MV = CDbl(xSA + fabAmount + VBsavedForMaturity + reversionaryBonus - xSA)
            Else
                adjustment = 0
            End If
        Else
            vestedbonus = 0
            paidUpValue = 0
            SV = 0
            LV = 0
            MV = 0
        End If

' Reached by normal flow or from the PPT 1 error path. The jump to Finish skips this display step.
ShowValues:
        txtVB.Text = CStr(vestedbonus)
        txtPV.Text = CStr(paidUpValue)
        txtSV.Text = CStr(SV)
        txtLV.Text = CStr(LV)
        txtMatValue.Text = CStr(MV)
Finish:
    End Sub
End Class
