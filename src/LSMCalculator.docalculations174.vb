' Computes plan 174 surrender, loan and vested values for one policy and writes them back. It
' reads the policy fields passed in, plus shared form state such as StatusCode, xModalprm and the
' txttoday text box, and sets shared result fields such as SV, LV, DURATIONmm and DurationInYrs.
' Dates become month counts (month + year*12) so that months paid and months elapsed can be found
' by subtraction. FindSVrate must run before SV is computed, since it supplies SVrate. The results
' then go to DoUpdatePolmasWithvalues and ShowData, and every early exit skips both calls.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

#Region " 174  "


    Private Sub docalculations174(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim TermLeft As Integer
        Dim ModeFactor As Integer
        Dim Intervals As Integer
        Dim CumTermLeft As Integer
        Dim TodayMM As Integer
        Dim BonusDue As Double
        Dim AVGTD As Double = 0
        Dim TotalPremium As Double = 0
        Dim Cash As Double = 0
        Dim AMR As Integer
        Dim Vested As Double
        Dim i As Integer

        ' Only the listed status codes get values computed; any other status stores zeros.
        If Not ((StatusCode = "21") Or (StatusCode = "31") Or (StatusCode = "41") Or (StatusCode = "42") Or (StatusCode = "32") Or (StatusCode = "33")) Then
            VestedBonus = 0
            AVGTD = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2) 'Truncate zero for plans below 100.
            End If

            ModeFactor = 0
            Intervals = 0

            ' FUP is read as MM/YYYY and DOC as DD/MM/YYYY. For example, "06/2015" gives 6 +
            ' 2015*12 = 24186, and "15/03/2010" gives 24123, so 63 months are paid.
            FUPmm = Fix(Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12))
            DOCmm = Fix(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))


            If xMode = "Y" Then
                ModeFactor = 12
                Intervals = 1
            ElseIf xMode = "H" Then
                ModeFactor = 6
                Intervals = 2
            ElseIf xMode = "Q" Then
                ModeFactor = 3
                Intervals = 4
            ElseIf xMode = "M" Then
                ModeFactor = 1
                Intervals = 12
            End If
            ' Months paid must be a whole number of instalments for the mode, for example 63 Mod 3
            ' = 0 for quarterly. Otherwise focus returns to the DOC box and nothing is saved.
            If ((FUPmm - DOCmm) Mod ModeFactor) <> 0 Then
                txtDOC.Focus()
                Exit Sub
            End If

            ' Fewer than 36 paid months gives zero values, but the vested step below still runs.
            If (FUPmm - DOCmm) < 36 Then
                AVGTD = 0
                VestedBonus = 0
                SV = 0
                LV = 0


            Else
                ' Total paid so far is the modal premium times the instalments paid. For example,
                ' 500 quarterly over 63 months is 500*21 = 10500.
                AMR = Fix(xModalprm * Fix((FUPmm - DOCmm) / ModeFactor))

                '============ CALCULATING POLICY DURATION =================
                TodayMM = Fix(Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12))
                DOCmm = Fix(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
                DURATIONmm = TodayMM - DOCmm
                ' A month is not counted as complete until today's day of month reaches the DOC
                ' day.
                If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = Fix(DURATIONmm / 12)

                If DurationInYrs >= 3 Then
                    BonusDue = 0

                    ' The bonus tier grows with completed years, and Cash is the full top-tier
                    ' fraction of the sum assured. For example, a term of 16 with 9 years and an
                    ' SA of 100000 gives a bonus of 30000.
                    If xPolTerm = 12 Then

                        If DurationInYrs > 7 Then
                            BonusDue = xSA * 0.3
                        ElseIf DurationInYrs > 3 Then
                            BonusDue = xSA * 0.15
                        End If
                        TotalPremium = (Intervals * xModalprm) * xPolTerm
                        Cash = xSA * 0.3
                    ElseIf xPolTerm = 16 Then
                        If DurationInYrs > 11 Then
                            BonusDue = xSA * 0.45
                        ElseIf DurationInYrs > 7 And DurationInYrs < 12 Then
                            BonusDue = xSA * 0.3
                        ElseIf DurationInYrs < 8 And DurationInYrs > 3 Then
                            BonusDue = xSA * 0.15
                        End If
                        TotalPremium = (Intervals * xModalprm) * xPolTerm
                        Cash = xSA * 0.45
                    ElseIf xPolTerm = 20 Then
                        If DurationInYrs > 15 Then
                            BonusDue = xSA * 0.4
                        ElseIf DurationInYrs > 11 And DurationInYrs < 16 Then
                            BonusDue = xSA * 0.3
                        ElseIf DurationInYrs > 7 And DurationInYrs < 12 Then
                            BonusDue = xSA * 0.2
                        ElseIf DurationInYrs < 8 And DurationInYrs > 3 Then
                            BonusDue = xSA * 0.1
                        End If

                        TotalPremium = (Intervals * xModalprm) * xPolTerm
                        Cash = xSA * 0.4
                    Else
                        ' Terms other than 12, 16 or 20 stop the routine without saving anything.
                        i = Fix(MsgBox("Policy Term in Plan 174 not 12,16 or 20. Pol No:" & xPol & ".", MsgBoxStyle.Information))
                        Exit Sub
                    End If
                    ' Bonus already due is taken off the paid amount before the surrender rate is
                    ' applied.
                    AMR = Fix(AMR - BonusDue)
                    '========================== SV =================================
                    FindSVrate(xPolTerm, DurationInYrs)
                    SV = AMR * SVrate / 100
                    LV = SV * 0.9
                    ' The loan value is 90% of SV, rounded down to a multiple of 250. For example,
                    ' SV 10100 gives 9090, which becomes 9000.
                    LV = LV - (LV Mod 250)
                    '==============================================================

                End If

            End If

            '============ CALCULATING VESTED AMOUNT =================
            CumTermLeft = FUPmm - DOCmm
            ' TermLeft here is the count of paid months.
            TermLeft = Fix(CumTermLeft - (CumTermLeft Mod 1.0))
            ModeFactor = xPolTerm - TermLeft
            Vested = 0
            If TermLeft < 3 Then
                ' FUPmm is compared with the current year times 12, less six months.
                If FUPmm < ((Today.Year * 12) - 6) Then
                    Vested = 0
                Else
                End If
            ElseIf TermLeft > 2 Then
                If FUPmm < ((Today.Year * 12) - 6) Then
                    Vested = AMR
                Else
                    Vested = Math.Round(TotalPremium - Cash)
                End If
            Else
            End If

        End If

        ' The values are saved and then shown again on the form.
        DoUpdatePolmasWithvalues(xPol, VestedBonus, AVGTD, SV, LV, Vested)
        ShowData(xPol)

    End Sub


#End Region

End Class
