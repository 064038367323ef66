' Works out surrender, loan and a further value for plan 174 policies and leaves them in the
' class-level SV, LV and MV. The status code decides whether any value applies. The months from
' commencement to first unpaid premium then give the number of instalments paid. Completed policy
' years, counted from TodaySt, pick a survival-benefit band for the term; that amount is taken off
' premiums paid before the SVrate percentage is applied. MV comes from SurBenPre, chosen from
' whole premium years paid and how recent the first unpaid premium is.
Option Explicit On

Partial Public Class LSMclass

    ''' <summary>
    ''' The parameters are Objects compared as strings or numbers; xFUP is read as MM/YYYY and xDOC
    ''' as DD/MM/YYYY.
    ''' </summary>
    Public Shared Sub docalculations174(ByVal StatusCode As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, _
                                        ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, _
                                        ByVal xDOC As Object, ByVal xFUP As Object)

        Dim VestB As Double, SurBenFull As Double, bnd As Double, ModalFactor As Integer, Montht As Integer, MUnit As Integer
        Dim dd As Integer, m1, m2, d1, d2, FUPMon, m11, m22, PPTRem, PPTShort, DOCMon As Integer, SurBenPre As Double
        Dim Last12PremPaid As Double, Due As Double, TodayMon As Integer, Mdiff, completedmon, SurShort As Double

        ' Only these six status codes get values; any other zeroes the outputs, and MV later
        ' becomes 0 because SurBenPre keeps its default of 0.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestB = 0
            VestedBonus = 0
            SurBenFull = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            ' A plan code with a leading zero keeps only its next two characters.
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            dd = 0
            MUnit = 0

            ' Both dates become absolute month counts, month + 12 × year, so their difference is
            ' the number of months elapsed.
            FUPmm = Fix(Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12)
            DOCmm = Fix(Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12)

            ' dd is months per instalment and MUnit is instalments per year.
            If xMode = "Y" Then
                dd = 12
                MUnit = 1
            ElseIf xMode = "H" Then
                dd = 6
                MUnit = 2
            ElseIf xMode = "Q" Then
                dd = 3
                MUnit = 4
            ElseIf xMode = "M" Then
                dd = 1
                MUnit = 12
            End If


            ' Calculations will Start Here - SA Increase Will Start

            If (FUPmm - DOCmm) Mod dd <> 0 Then SV = 0 : LV = 0 : MV = 0 : Exit Sub
            If FUPmm - DOCmm < 36 Then
                VestB = 0
                VestedBonus = 0
                SurBenFull = 0
                SV = 0
                LV = 0
            Else
                '******************************************************************************************
                '                                            For Others
                '******************************************************************************************

                bnd = 0
                ' Premiums paid so far: quarterly with a 42-month gap is 14 instalments, so a
                ' modal premium of 1000 gives 14000.
                ModalFactor = Fix(xModalprm * Fix((FUPmm - DOCmm) / dd))

                TodayMon = Fix(Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12)

                DOCmm = Fix(Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12)
                DURATIONmm = TodayMon - DOCmm '------------------------ ( 1 Year Is Changed into 12 months ) --------------------
                ' A month is not counted complete until today's day reaches the commencement day.
                If Val(Mid$(TodaySt, 1, 2)) < Val(Mid$(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1

                ' For example, 50 months splits into 4 years and 2 months.
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12

                If DurationInYrs >= 3 Then

                    SurBenFull = 0


                    ' Bands use completed years, so with term 16 and 4 years the benefit is 15% of
                    ' SA, while exactly 3 years gives none.
                    If xPolTerm = 12 Then
                        If DurationInYrs > 7 Then
                            SurBenFull = xSA * 0.3
                        ElseIf DurationInYrs > 3 Then
                            SurBenFull = xSA * 0.15
                        End If
                        ' Annual premium times the term, used with SurShort to form MV below.
                        Last12PremPaid = MUnit * xModalprm * xPolTerm
                        SurShort = xSA * 0.3

                    ElseIf xPolTerm = 16 Then
                        If DurationInYrs > 11 Then
                            SurBenFull = xSA * 0.45
                        ElseIf DurationInYrs > 7 And DurationInYrs < 12 Then
                            SurBenFull = xSA * 0.3
                        ElseIf DurationInYrs < 8 And DurationInYrs > 3 Then
                            SurBenFull = xSA * 0.15
                        End If
                        Last12PremPaid = MUnit * xModalprm * xPolTerm
                        SurShort = xSA * 0.45

                    ElseIf xPolTerm = 20 Then
                        If DurationInYrs > 15 Then
                            SurBenFull = xSA * 0.4
                        ElseIf DurationInYrs > 11 And DurationInYrs < 16 Then
                            SurBenFull = xSA * 0.3
                        ElseIf DurationInYrs > 7 And DurationInYrs < 12 Then
                            SurBenFull = xSA * 0.2
                        ElseIf DurationInYrs < 8 And DurationInYrs > 3 Then
                            SurBenFull = xSA * 0.1
                        End If
                        Last12PremPaid = MUnit * xModalprm * xPolTerm
                        SurShort = xSA * 0.4
                    Else
                        dd = MsgBox("Policy Term in Plan 174 not 12,16 or 20. This Policy " & "" & ".", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    ' Survival benefit already due is deducted from premiums paid before the rate
                    ' is applied.
                    ModalFactor = Fix(ModalFactor - SurBenFull)


                    ' SV reads the shared SVrate after FindSVrate is called with the term and
                    ' completed years.
                    FindSVrate(xPolTerm, DurationInYrs)
                    SV = ModalFactor * SVrate / 100

                    LV = (SV * 0.9)
                    ' LV is 90% of SV floored to a multiple of 250: an SV of 10100 gives 9090,
                    ' less 90, so 9000.
                    LV = LV - LV Mod 250
                Else
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If
            End If


            PPTRem = FUPmm - DOCmm

            ' Whole years of premium paid, e.g. 42 months gives 3; PPTRem then becomes the term
            ' years left.
            PPTShort = Fix((PPTRem - PPTRem Mod 12) / 12)

            PPTRem = xPolTerm - PPTShort ' --- Pay New Premium For This Much PPT Remaining ----

            SurBenPre = 0
            If PPTShort < 3 Then ' PAST Year Premium Paid
                If FUPmm < (Today.Year * 12 - 6) Then
                    SurBenPre = 0
                End If
            ElseIf PPTShort > 2 Then ' Last 12 Months Premium Paid
                ' Today.Year*12 - 6 is the month count of month 6 of the previous calendar year,
                ' so this tests whether the first unpaid premium falls on or after it.
                If FUPmm >= (Today.Year * 12 - 6) Then
                    SurBenPre = Math.Round(Last12PremPaid - SurShort)
                Else
                    SurBenPre = ModalFactor
                End If
            End If
        End If

        ' MV is set on every path that reaches here, including the status-code path.
        MV = SurBenPre

    End Sub


End Class
