' Computes surrender, loan and maturity figures for a plan-174 policy and shows them in the form's
' text boxes. Dates are turned into month indexes (month + year*12), and the gap between date of
' commencement and first unpaid premium gives the premium paid. Term-12 and term-16 policies are
' finished in one pass of the outer loop. For term 20 the inner loop loads a 20-year deduction
' schedule, sets doneloop and sends control back through the outer loop, which then reuses the
' first pass's values. Every path ends at the Exit Sub in the inner loop, and each error path
' shows a message and writes nothing.
Imports System.Data.SQLite
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' xFUP is read as MM/YYYY and xDOC and TodayDate.Text as DD/MM/YYYY; a mode whose first letter
    ''' is not Y, H, Q or M leaves gg2 at 0 and ends in the DOC/FUP error message.
    ''' </summary>
    Private Sub docalculations174(ByVal xPol As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object, ByVal xmodalprm As Object)
        Dim mm0 As Integer = 0
        Dim doneloop As Boolean = False
        Dim m, m1, gg2, mpu As Integer
        Dim mm, tt1, msv, mlv, matValue As Double
        Dim PuaChange As Boolean = False
        Dim gsv As Boolean = False
        Dim doneloop2 As Boolean = False
        Dim polTerm20 As Boolean = False
        Dim plcshown As Boolean = False
        msv = 0
        mlv = 0
        matValue = 0
        ' doneloop is True only on the second pass for a term-20 policy, which bypasses the date
        ' parsing and term checks and goes straight to the SV step.
        Do
            If doneloop = True OrElse CmbStatusCode.Text <> "Others" Then
                If doneloop = False Then
                    If Mid(xPlanCode, 1, 1) = "0" Then
                        xPlanCode = Mid(xPlanCode, 2, 2)
                    End If
                    gg2 = 0
                    mpu = 0
                    'DOC
                    m = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)

                    ' m and m1 are month indexes of the first unpaid premium and the commencement
                    ' date, so m - m1 is the number of months covered by premiums.
                    m1 = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    '*****
                    If Mid(xMode, 1, 1) = "Y" Then
                        gg2 = 12
                        mpu = 1
                    ElseIf Mid(xMode, 1, 1) = "H" Then
                        gg2 = 6
                        mpu = 2
                    ElseIf Mid(xMode, 1, 1) = "Q" Then
                        gg2 = 3
                        mpu = 4
                    ElseIf Mid(xMode, 1, 1) = "M" Then
                        gg2 = 1
                        mpu = 12
                    End If
                End If
                '***** CALC NBY

                If doneloop = True OrElse (gg2 <> 0 AndAlso (m - m1) Mod gg2 = 0) Then
                    If doneloop = False Then
                        Dim mnyrs As Integer
                        ' Quarterly example: m - m1 = 57 and gg2 = 3 give 19 instalments, and a
                        ' modal premium of 2500 gives mm0 = 47500.
                        mnyrs = (m - m1) / gg2

                        mm0 = xmodalprm * mnyrs

                        Dim mm3 As Integer = 0

                        ' mm3 is today's month index; mm1, reduced by one when today's day is
                        ' before the DOC day, counts completed months since commencement.
                        mm3 = Val(Mid(TodayDate.Text, 4, 2)) + (Val(Mid(TodayDate.Text, 7, 4)) * 12)

                        Perfect_Agent_Plus.m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
                        Dim mm1 As Double
                        mm1 = mm3 - Perfect_Agent_Plus.m.docMM
                        If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                            mm1 = mm1 - 1
                        End If
                        Dim mm2 As Double
                        ' Leftover months 4 to 8 add half a year and 9 to 11 a full year; 53
                        ' months gives 4.5, 58 gives 5, and 51 stays at 4.
                        mm2 = mm1 Mod 12
                        mm = (mm1 - (mm1 Mod 12)) / 12

                        If mm2 > 3 And mm2 < 9 Then
                            mm = mm + 0.5
                        ElseIf mm2 > 8 Then
                            mm = mm + 1
                        End If

                        tt1 = 0
                        ' tt1 is the share of sum assured deducted by duration; msv is premiums
                        ' over the full term and mlv the total deduction, both used for a recent
                        ' FUP's maturity value.
                        If xPolTerm = 12 Then
                            If mm > 7 Then
                                tt1 = xSA * 0.3
                            ElseIf mm > 3 Then
                                tt1 = xSA * 0.15
                            End If
                            '*****PU Simulation Value
                            msv = (mpu * xmodalprm * xPolTerm)
                            mlv = (xSA * 0.3)
                            '***** END PU simulation
                        ElseIf xPolTerm <> 16 Then
                            ' A term-20 policy defers all further work to the inner loop; any
                            ' other unknown term sets plcshown so that nothing is displayed.
                            polTerm20 = (xPolTerm = 20)
                            If polTerm20 = False Then
                                MsgBox("Policy Term in Plan 174 not 12,16 or 20. Pol No:" & xPol & ".", MsgBoxStyle.Information)
                                plcshown = True
                            End If
                        Else
                            If mm > 11 Then
                                tt1 = xSA * 0.45
                            ElseIf mm > 7 And mm < 12 Then
                                tt1 = xSA * 0.3
                            ElseIf mm < 8 And mm > 3 Then
                                tt1 = xSA * 0.15
                            End If
                            '*****PU Simulation Value
                            msv = (mpu * xmodalprm * xPolTerm)
                            mlv = (xSA * 0.45)
                            '***** END PU simulation
                        End If

                    End If

                    If doneloop = True OrElse polTerm20 = False Then
                        If doneloop = True OrElse plcshown = False Then
                            doneloop = False
                            ' The deduction is taken from premiums paid before the surrender-value
                            ' rate, chosen by term and rounded duration, is applied.
                            mm0 = mm0 - tt1
                            FindSVrate(xPolTerm, mm)
                            SV = mm0 * svRATE / 100
                            LV = SV * 0.9
                            ' The loan value is 90% of SV rounded down to a multiple of 250, for
                            ' example SV 10300 gives 9270 and then 9250.
                            LV = LV - (LV Mod 250)
                            Dim lys As Integer

                            ' lys is whole years between DOC and FUP; exact because the remainder
                            ' months are removed before dividing.
                            lys = m - m1
                            lys = lys - (lys Mod 12)
                            lys = lys / 12

                            If lys >= 3 Then
                                gsv = lys <= 2
                                If gsv = False Then
                                    ' Today.Year*12 - 6 is the month index of June of the previous
                                    ' year, so an FUP on or after it uses the simulated maturity
                                    ' value and an earlier one uses the net premium.
                                    If m >= ((Today.Year * 12) - 6) Then
                                        '*****PU Simulation
                                        matValue = Math.Round(msv - mlv)
                                        doneloop2 = True
                                    Else
                                        matValue = mm0
                                        doneloop2 = True
                                    End If
                                End If
                            Else
                                'lys < 3
                                PuaChange = m < ((Today.Year * 12) - 6)
                            End If
                            If PuaChange = False Then
                                If gsv = True OrElse doneloop2 = False Then
                                    If gsv = True OrElse doneloop2 = False Then
                                        gsv = False
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' plcshown makes the inner loop exit without writing any figures.
                    MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, Perfect_Agent_Plus.m.strCompany)
                    plcshown = True
                End If
            Else
                ' For the Others status every figure shown is zero, because mm0 also keeps its
                ' initial 0.
                vestedbonus = 0 : SV = 0 : LV = 0 : matValue = 0

            End If

            '******************************************* Calc22

            Do
                ' PuaChange is True only when under three years were paid and the FUP is before
                ' June of the previous year; such policies skip this block.
                If PuaChange = False Then
                    If doneloop2 = True OrElse polTerm20 = False Then
                        If doneloop2 = True OrElse plcshown = False Then
                            doneloop2 = False
                            txtVB.Text = 0
                            txtPV.Text = Math.Round(mm0, 0)
                            txtSV.Text = Math.Round(SV, 0)
                            txtLV.Text = Math.Round(LV, 0)
                            txtMatValue.Text = Math.Round(matValue, 0)
                            '********************************
                        End If
                        plcshown = False
                        Exit Sub
                    End If
                    ' Term-20 schedule of 10%, 20%, 30% and 40% of sum assured; clearing polTerm20
                    ' lets the second pass through the outer checks.
                    polTerm20 = False
                    If mm > 15 Then
                        tt1 = xSA * 0.4
                    ElseIf mm > 11 And mm < 16 Then
                        tt1 = xSA * 0.3
                    ElseIf mm > 7 And mm < 12 Then
                        tt1 = xSA * 0.2
                    ElseIf mm < 8 And mm > 3 Then
                        tt1 = xSA * 0.1
                    End If
                    '*****PU Simulation Value
                    msv = (mpu * xmodalprm * xPolTerm)
                    mlv = (xSA * 0.4)
                    '***** END PU simulation
                    doneloop = True
                End If

                If doneloop = True Then Exit Do

                ' Only a PuaChange policy reaches here; it repeats the inner loop once to display
                ' its figures with a zero maturity value.
                PuaChange = False
                matValue = 0
                doneloop2 = True
            Loop While doneloop2
        Loop While doneloop
    End Sub

End Class
