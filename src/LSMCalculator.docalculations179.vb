' Works out a lapsed policy's surrender value, loan value and a maturity amount, then stores and
' displays them. Dates are turned into month counts, and the gap from commencement to the first
' unpaid premium gives completed years. SV is 30% of premiums paid, less a deduction per duration
' band, and LV is 90% of SV rounded down to a multiple of 250. The maturity amount x is the
' full-term premium total, less a term-band deduction, plus an LA179_ rate per thousand sum
' assured. Results go through the shared form fields SV, LV, VestedBonus and MV.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    'zzzzzzzzzzzzzzzzzzzzzzzz   Getting the Column  B20     

    '-------------   Lapsed Figures from LSMTables


    Private Sub docalculations179(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, _
                                  ByVal xDOC, ByVal xFUP, ByVal xmodalprm)
        Dim x As Double = 0
        Dim mduration As Integer = 0

        Dim CalcMaturity As Boolean = False

        Dim VestedBonusE As Double = 0


        '---------------For EHA  AorJ column B20


        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            ' Only the commencement month is tested, so months 4 to 12 give "A" and 1 to 3 give
            ' "J".
            AorJ = "A"
        Else : AorJ = "J"
        End If


        '------------  Checking Status
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or _
            StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then

            ' For any other status x stays 0 and CalcMaturity stays False, so the closing loop
            ' stores all zeros.
            VestedBonus = 0
            VestedBonusE = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            '-------------- Check Pol Term

            If xPPT <> 6 Then
                ' The premium paying term replaces the policy term unless it is 6. With 6, an
                ' unexpected term only shows a message and the calculation still goes on.
                xPolTerm = xPPT
            Else
                If Not (xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20) Then
                    MsgBox("pol=" & xPol & "ppt =6 " & _
                                     "Pol. term should be 15/20/25" & "It is =" & xPolTerm, MsgBoxStyle.Information, u.strCompany)
                End If
            End If


            '----------------- Initializing
            VestedBonus = 0
            ' This is always 0 here, because VestedBonus was cleared on the line before.
            VBsavedForMaturity = VestedBonus '----- for maturity case
            Dim xModeMult As Integer = 0

            ' xFUP is read as mm/yyyy and xDOC as dd/mm/yyyy. For example "09/2015" gives
            ' 9+24180=24189 and "15/03/2010" gives 3+24120=24123, a gap of 66 months.
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            If xMode = "Y" Then
                xModeMult = 12
            ElseIf xMode = "H" Then
                xModeMult = 6
            ElseIf xMode = "Q" Then
                xModeMult = 3
            ElseIf xMode = "M" Then
                xModeMult = 1
            End If

            ' The gap must be a whole number of instalments for the mode. Otherwise every value
            ' stays zero.
            If (FUPmm - DOCmm) Mod xModeMult = 0 Then
                If (FUPmm - DOCmm) >= 36 Then
                    DurationInYrs = FUPmm - DOCmm
                    ' The months are rounded down to whole years: 66 becomes 60, which is 5 years.
                    DurationInYrs -= DurationInYrs Mod 12
                    DurationInYrs /= 12

                    CalcMaturity = DurationInYrs >= xPPT

                    If CalcMaturity = False Then
                        If DurationInYrs >= 3 Then

                            Dim nos As Integer
                            ' With quarterly mode, 66 months gives 22 instalments, so SV starts at
                            ' 30% of 22 modal premiums.
                            nos = (FUPmm - DOCmm) / xModeMult '-----Total  instalments till date
                            SV = xmodalprm * nos * 0.3

                            Dim monthsdur As Integer
                            monthsdur = FUPmm - DOCmm
                            monthsdur = monthsdur - monthsdur Mod 12
                            monthsdur = monthsdur / 12
                            mduration = 0
                            ' The completed years fall into bands: 0-3 gives 0, 4-7 gives 1, 8-11
                            ' gives 2, 12-15 gives 3 and 16 or more gives 4. Band 4 deducts 10% of
                            ' the sum assured per band step, which is 40%, while the others deduct
                            ' 15% per step. At 5 years the deduction is 15% of the sum assured.
                            If monthsdur < 4 Then
                                mduration = 0
                            ElseIf monthsdur > 3 And monthsdur < 8 Then
                                mduration = 1
                            ElseIf monthsdur > 7 And monthsdur < 12 Then
                                mduration = 2
                            ElseIf monthsdur > 11 And monthsdur < 16 Then
                                mduration = 3
                            ElseIf monthsdur > 15 Then
                                mduration = 4
                            End If

                            If mduration <> 4 Then
                                SV = SV - (mduration * (xSA * 15 / 100))
                            Else
                                SV = SV - (mduration * (xSA * 10 / 100))
                            End If

                            If SV <= 0 Then
                                SV = 0
                                LV = 0
                            Else
                                LV = SV * 0.9
                                ' An LV of 9630 becomes 9630-130=9500.
                                LV = LV - LV Mod 250
                                If LV < 0 Then
                                    LV = 0
                                End If
                            End If

                        Else
                            VestedBonusE = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    VestedBonusE = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If
                ' This also runs when fewer than 36 months have passed, because CalcMaturity is
                ' still False then.
                If CalcMaturity = False Then
                    x = 0
                    If xMode = "Y" Then
                        ' The modal premium is scaled to a yearly figure (Y×1, H×2, Q×4, M×12) and
                        ' multiplied by the term.
                        x = xmodalprm * xPolTerm
                    ElseIf xMode = "H" Then
                        x = xmodalprm * xPolTerm * 2
                    ElseIf xMode = "Q" Then
                        x = xmodalprm * xPolTerm * 4
                    ElseIf xMode = "M" Then
                        x = xmodalprm * xPolTerm * 12
                    End If


                    mduration = 0
                    ' Any term other than 12, 16 or 20 leaves the deduction at 0.
                    If xPolTerm = 12 Then
                        mduration = 2
                    ElseIf xPolTerm = 16 Then
                        mduration = 3
                    ElseIf xPolTerm = 20 Then
                        mduration = 4
                    End If

                    If mduration <> 4 Then
                        x = x - (mduration * (xSA * 15 / 100))
                    Else : x = x - (mduration * (xSA * 10 / 100))
                    End If

                    If xPolTerm <> 12 Then
                        If xPolTerm <> 16 Then
                            ' Every term other than 12 and 16 uses the 20-year rate.
                            x = x + (LA179_20 * xSA / 1000)
                        Else
                            x = x + (LA179_16 * xSA / 1000)
                        End If
                    Else
                        x = x + (LA179_12 * xSA / 1000)
                    End If
                End If
            Else
                VestedBonusE = 0
                VestedBonus = 0
                SV = 0
                LV = 0
            End If


        End If


        Do

            ' If duration has reached the paying term, the values are cleared and the loop runs
            ' once more. That second pass stores and shows zeros, with x still 0.
            If CalcMaturity = False Then


                DoUpdatePolmasWithvalues(xPol, VestedBonus, VestedBonusE, SV, LV, x) 'x is Maturity
                ShowData(xPol)
                Exit Do
            Else

                CalcMaturity = False
                txtPolTerm.Focus()
                VestedBonusE = 0
                VestedBonus = 0
                SV = 0
                LV = 0
                MV = 0
            End If


        Loop While True
    End Sub

End Class
