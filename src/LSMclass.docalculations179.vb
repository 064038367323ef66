' Computes surrender, loan and maturity figures for plan 179 and leaves them in shared class
' fields (SV, LV, MV, VestedBonus, AorJ) rather than returning them. Both dates become month
' counts, and the premium mode sets the instalment length. Only listed status codes whose paid
' period is a whole number of instalments get figures. Non-vested policies with three or more paid
' years get a surrender and loan value, and non-vested ones a maturity value. Shared FUPmm, DOCmm
' and DurationInYrs are overwritten along the way.
Partial Public Class LSMclass

    ''' <summary>
    ''' Dates are read by position: month from characters 4-5 and year from 7-10 of xDOC, month from
    ''' 1-2 and year from 4-7 of xFUP; xMode is expected as Y, H, Q or M.
    ''' </summary>
    Public Shared Sub docalculations179(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP, ByVal xmodalprm)

        Dim MatVal As Double = 0
        Dim slab As Integer = 0
        Dim Vested As Boolean = False
        Dim VB As Double
        Dim y As Integer
        Dim t As Integer

        ' True converts to -1, so y is nonzero for a commencement month of April or later, giving
        ' "A"; earlier months give "J".
        y = (CInt(Val(Mid(xDOC, 4, 2)) >= 4))
        If y Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Other status codes get their outputs zeroed, and since Vested stays False and MatVal
        ' stays 0, MV ends as 0.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            'code may get changed in future as to now nothing is mentioned.
            VestedBonus = 0
            VB = 0
            SV = 0
            LV = 0
            MV = 0
        Else


            'convert everything to months
            If Not (xPPT = 6) Then
                xPolTerm = xPPT
            ElseIf Not (xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20) Then
                MsgBox("This Policy " & "" & "ppt =6 " & "Pol. term should be 15/20/25" & "It is =" & xPolTerm, vbInformation, u.strCompany)
            End If
            VestedBonus = 0
            VBsavedForMaturity = VestedBonus

            t = 0

            ' Example: DOC "15/04/2010" gives 4 + 2010*12 = 24124 and FUP "04/2018" gives 24220,
            ' so 96 months are paid.
            FUPmm = CInt(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)

            'checkMode
            If (xMode = "Y") Then
                t = 12
            ElseIf (xMode = "H") Then
                t = 6
            ElseIf (xMode = "Q") Then
                t = 3
            ElseIf (xMode = "M") Then
                t = 1
            End If

            ' When the paid months are not a whole number of instalments, MatVal stays 0 and
            ' Vested stays False, so MV ends as 0.
            If (((FUPmm - DOCmm) Mod t) = 0) Then

                'revn
                If (FUPmm - DOCmm >= 3 * 12) Then
                    ' Paid months are cut to whole years, e.g. 100 months becomes 96 and then 8.
                    DurationInYrs = (FUPmm - DOCmm)
                    DurationInYrs = DurationInYrs - (DurationInYrs Mod 12)
                    DurationInYrs = (DurationInYrs / 12)

                    Vested = (DurationInYrs >= xPPT)

                    If (Not (Vested)) Then

                        If (DurationInYrs >= 3) Then
                            'revn
                            Dim k As Integer = ((FUPmm - DOCmm) / CDbl(t))

                            SV = (xmodalprm * k) * 0.3
                            'revn
                            FUPmm = (FUPmm - DOCmm)
                            FUPmm = FUPmm - (FUPmm Mod 12)
                            FUPmm = FUPmm / 12


                            ' Slab rises by one every four paid years, reaching 4 from 16 years;
                            ' slabs 1 to 3 each take 15 percent of sum assured, slab 4 takes 10
                            ' percent each.
                            slab = 0
                            If (FUPmm < 4) Then
                                slab = 0
                            ElseIf (FUPmm > 3 And FUPmm < 8) Then
                                slab = 1
                            ElseIf (FUPmm > 7 And FUPmm < 12) Then
                                slab = 2
                            ElseIf (FUPmm > 11 And FUPmm < 16) Then
                                slab = 3
                            ElseIf (FUPmm > 15) Then
                                slab = 4
                            End If

                            If Not (slab = 4) Then


                                SV = SV - (slab * ((xSA * 15) / 100))
                            Else
                                SV = SV - (slab * ((xSA * 10) / 100))
                            End If


                            If SV <= 0 Then
                                SV = 0
                                LV = 0
                            Else

                                ' Example: yearly premium 10000 for 8 years gives SV 24000; slab 2
                                ' on sum assured 50000 removes 15000, leaving 9000; LV is 8100
                                ' rounded down to a multiple of 250, so 8000.
                                LV = SV * 0.9
                                LV = LV - (LV Mod 250)
                                If LV < 0 Then LV = 0
                            End If

                        Else
                            VB = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If

                Else
                    VB = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not (Vested) Then
                    MatVal = 0

                    If (xMode = "Y") Then
                        MatVal = (xmodalprm * xPolTerm)
                    ElseIf (xMode = "H") Then
                        MatVal = ((xmodalprm * xPolTerm) * 2)
                    ElseIf (xMode = "Q") Then
                        MatVal = ((xmodalprm * xPolTerm) * 4)
                    ElseIf (xMode = "M") Then
                        MatVal = ((xmodalprm * xPolTerm) * 12)
                    End If

                    ' Other terms take no slab, whatever the surrender step left.
                    slab = 0
                    If (xPolTerm = 12) Then
                        slab = 2
                    ElseIf (xPolTerm = 16) Then
                        slab = 3
                    ElseIf (xPolTerm = 20) Then
                        slab = 4
                    End If

                    If Not (slab = 4) Then


                        MatVal = MatVal - (slab * ((xSA * 15) / 100))

                    Else
                        MatVal = MatVal - (slab * ((xSA * 10) / 100))
                    End If

                    ' Term 12 uses LA179_12, term 16 uses LA179_16, and every other term uses
                    ' LA179_20, each applied per thousand of sum assured.
                    If Not (xPolTerm = 12) Then
                        If Not (xPolTerm = 16) Then

                            MatVal = MatVal + ((LA179_20 * xSA) / 1000)

                        Else

                            MatVal = MatVal + ((LA179_16 * xSA) / 1000)
                        End If

                    Else

                        MatVal = MatVal + ((LA179_12 * xSA) / 1000)

                    End If

                End If

            End If


        End If


        '------ when po is in FUP condition and PP maturing on same DOC then LV is zero
        If (Not (Vested)) Then
            MV = MatVal
            Return

        Else
            ' A vested policy ends with every output zeroed, maturity value included.
            Vested = False
            VB = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0

        End If

    End Sub


End Class
