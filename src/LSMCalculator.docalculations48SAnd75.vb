' Works out vested bonus, surrender value, loan value and a projected payout figure for one
' policy, then saves and redisplays them, with one routine per plan family (48S and 75). Both
' routines read the status, today's date from txttoday and the bonus, rate and factor results from
' shared class fields such as StatusCode, VestedBonus, SVrate, BonuscurrentRate and FABrate. Each
' lookup helper is called just before its field is read. Dates are taken by position: DOC as
' dd/mm/yyyy and FUP as mm/yyyy. Each date becomes an absolute month count so differences give
' elapsed months. Results go to DoUpdatePolmasWithvalues and then ShowData.
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports Microsoft.Win32
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub docalculations48S(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim Impact As Double = 0.0
        Dim TotalBonusPaid As Double = 0.0

        ' A commencement month (characters 4-5) of April or later selects "A", and January to
        ' March selects "J"; the bonus table lookup receives this value.
        If Val(Mid(CStr(xDOC), 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

        'start calculating only if conditions satisfied;
        'for surrender calculations make starting condition false and calc happens at FU/terminate

        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            ' Any status outside 21, 31, 32, 33, 41 and 42 lands here, and these zeros are still
            ' saved at the end with Impact at 0.
            VestedBonus = 0
            TotalBonusPaid = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            ' Strips a leading zero from the plan code; xPlanCode is not read again in this
            ' routine.
            If Mid(CStr(xPlanCode), 1, 1) = "0" Then xPlanCode = Mid(CStr(xPlanCode), 2, 2)

            ' The caller's xFUP is discarded and replaced by the FUP the helper derives from term
            ' and DOC.
            CalFUPforBonusCalculation(xPolTerm, xDOC)
            xFUP = FUPforBonusCal

            CalBonusFromTable03(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' Keeps the vested bonus before later branches can zero VestedBonus.
            VBsavedForMaturity = VestedBonus

            ' Month plus year times 12 gives a month count, so FUPmm minus DOCmm is the months
            ' between them.
            FUPmm = Val(Mid(CStr(xFUP), 1, 2)) + Val(Mid(CStr(xFUP), 4, 4)) * 12
            DOCmm = Val(Mid(CStr(xDOC), 4, 2)) + Val(Mid(CStr(xDOC), 7, 4)) * 12

            ' The surrender base is the sum assured plus the vested bonus.
            TotalBonusPaid = xSA
            TotalBonusPaid += VestedBonus


            Dim xTodayMM As Integer
            xTodayMM = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12

            DOCmm = Val(Mid(CStr(xDOC), 4, 2)) + Val(Mid(CStr(xDOC), 7, 4)) * 12
            DURATIONmm = xTodayMM - DOCmm

            ' A month only counts once today's day of month reaches the commencement day.
            If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(CStr(xDOC), 1, 2)) Then DURATIONmm -= 1

            DurationInMonths = DURATIONmm Mod 12
            DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

            ' Leftover months round the years: 29 months gives 2 years 5 months, so 2.5; 33 months
            ' gives 2 years 9 months, so 3; 1 to 3 leftover months are dropped.
            If DurationInMonths > 3 And DurationInMonths < 9 Then
                DurationInYrs += 0.5
            ElseIf DurationInMonths > 8 Then
                DurationInYrs += 1
            End If

            If Not (DurationInYrs >= xPolTerm) Then
                If DurationInYrs >= 1 Then
                    FindSVrate(xPolTerm, DurationInYrs)
                    SV = TotalBonusPaid * SVrate / 100
                    ' LV is 90% of SV rounded down to a multiple of 250, e.g. SV 10,100 gives
                    ' 9,090, less 90, so 9,000.
                    LV = SV * (90 / 100)
                    LV -= LV Mod 250
                Else
                    ' Under one year of duration there is no surrender or loan value.
                    TotalBonusPaid = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                Dim FUP_DOC_DIff As Integer

                ' Whole years of premium paid between DOC and FUP, e.g. 43 months becomes 3.
                FUP_DOC_DIff = (FUPmm - DOCmm)
                FUP_DOC_DIff -= (FUP_DOC_DIff Mod 12)
                FUP_DOC_DIff = FUP_DOC_DIff / 12
                Dim xBalanceYrs As Integer = xPolTerm - FUP_DOC_DIff

                Impact = 0

                If FUP_DOC_DIff >= 1 Then

                    FindCurrentBonusRate(88, xPolTerm, xPPT)
                    ' The projection adds future bonus at the current per-thousand rate over the
                    ' unpaid years, the per-thousand FAB, the sum assured and the vested bonus.
                    Dim xImpact1 As Double = (((xSA * BonuscurrentRate) * xBalanceYrs) / 1000)

                    FindFAB(xSA, xPolTerm)
                    Dim FAB As Double = ((xSA * FABrate) / 1000)

                    Impact = xSA + FAB + VestedBonus + xImpact1

                Else
                    Impact = 0
                End If

            Else
                ' Duration has reached the term, so focus goes back to the term box and every
                ' value is zeroed.
                txtPolTerm.Focus()

                TotalBonusPaid = 0
                VestedBonus = 0
                SV = 0
                LV = 0
                MV = 0

            End If

        End If

        ' Every branch, including the zeroed ones, saves and redisplays here.
        DoUpdatePolmasWithvalues(xPol, VestedBonus, TotalBonusPaid, SV, LV, Impact)
        ShowData(xPol)


    End Sub

    Private Sub docalculations75(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)


        Dim xBonusStarted As Boolean = False
        Dim xConsLoyalCalculated As Boolean = False
        Dim xSurrender As Boolean = False
        Dim xInfusedFromPublic As Double = 0.0
        Dim TotalBonusPaid As Double = 0.0

        If Val(Mid(CStr(xDOC), 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

        'start calculating only if conditions satisfied;
        'for surrender calculations make starting condition false and calc happens at FU/terminate

        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            TotalBonusPaid = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            If Mid(CStr(xPlanCode), 1, 1) = "0" Then xPlanCode = Mid(CStr(xPlanCode), 2, 2)

            ' Unlike the 48S routine, the caller's xFUP is used as passed.
            CalBonusFromTable04(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = VestedBonus


            FUPmm = Val(Mid(CStr(xFUP), 1, 2)) + Val(Mid(CStr(xFUP), 4, 4)) * 12
            DOCmm = Val(Mid(CStr(xDOC), 4, 2)) + Val(Mid(CStr(xDOC), 7, 4)) * 12

            Dim xMode4MBear As Integer = 0


            ' Converts payment mode to months per instalment.
            If xMode = "Y" Then
                xMode4MBear = 12
            ElseIf xMode = "H" Then
                xMode4MBear = 6
            ElseIf xMode = "Q" Then
                xMode4MBear = 3
            ElseIf xMode = "M" Then
                xMode4MBear = 1
            End If

            ' Flags surrender when DOC-to-FUP months are not whole instalments, e.g. half-yearly
            ' with 15 months gives 15 Mod 6 = 3; a surrender saves nothing.
            xSurrender = Not ((FUPmm - DOCmm) Mod xMode4MBear = 0)

            If Not xSurrender Then

                ' At least 36 months (three years) of premiums are needed for any value.
                If (FUPmm - DOCmm) >= 36 Then

                    Dim xNoofFinalyears As Integer = FUPmm - DOCmm
                    xNoofFinalyears -= (xNoofFinalyears Mod 12)
                    xNoofFinalyears = xNoofFinalyears / 12

                    FindPaidUpFactorMB(xPlanCode, xNoofFinalyears)
                    ' The paid-up base is the per-thousand factor for completed years applied to
                    ' the sum assured.
                    TotalBonusPaid = (xSA * PaidUpFactorMB) / 1000

                    TotalBonusPaid += VestedBonus 'not required for some old plans 07may17

                    Dim xTodayMM As Integer
                    xTodayMM = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12

                    DOCmm = Val(Mid(CStr(xDOC), 4, 2)) + Val(Mid(CStr(xDOC), 7, 4)) * 12
                    DURATIONmm = xTodayMM - DOCmm

                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(CStr(xDOC), 1, 2)) Then DURATIONmm -= 1

                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs += 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs += 1
                    End If

                    xConsLoyalCalculated = CBool(DurationInYrs >= xPolTerm)
                    If Not xConsLoyalCalculated Then
                        ' For this plan, surrender and loan values need three years' duration.
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = (TotalBonusPaid * SVrate) / 100
                            LV = SV * (90 / 100)
                            LV -= LV Mod 250
                        Else
                            TotalBonusPaid = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    TotalBonusPaid = 0 ' not required for some old plans 07may17
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not xConsLoyalCalculated Then
                    Dim FUP_DOC_DIff As Integer

                    FUP_DOC_DIff = (FUPmm - DOCmm)
                    FUP_DOC_DIff -= (FUP_DOC_DIff Mod 12)
                    FUP_DOC_DIff = FUP_DOC_DIff / 12
                    Dim xBalanceYrs As Integer = xPolTerm - FUP_DOC_DIff

                    xInfusedFromPublic = 0

                    If FUP_DOC_DIff >= 3 Then

                        FindCurrentBonusRateMB(75, xPolTerm, xPPT)
                        Dim xImpact1 As Double = (((xSA * BonuscurrentRate) * xBalanceYrs) / 1000)

                        FindFABMoneyBack(xSA, xPolTerm)
                        Dim FAB As Double = ((xSA * FABrate) / 1000)

                        ' Only 40% of the sum assured is projected, and the bonus used is the one
                        ' saved before any zeroing.
                        xInfusedFromPublic = (xSA * 0.4) + FAB + VBsavedForMaturity + xImpact1
                    Else
                        xInfusedFromPublic = 0
                    End If

                End If

            End If

        End If

        ' Makes at most two passes: if the term is reached, the first pass zeroes values and sets
        ' xBonusStarted, and the second pass saves those zeros. Otherwise one pass saves the
        ' values unless this is a surrender.
        Do

            If Not xConsLoyalCalculated Then
                If Not xBonusStarted And xSurrender Then
                Else
                    xBonusStarted = False
                    DoUpdatePolmasWithvalues(xPol, VestedBonus, TotalBonusPaid, SV, LV, xInfusedFromPublic)
                    ShowData(xPol)
                End If

                ' Runs at most once: it clears the surrender flag and moves focus to the DOC box.
                Do Until Not xSurrender
                    xSurrender = False
                    txtDOC.Focus()
                Loop
                Exit Sub
            End If

            xConsLoyalCalculated = False
            txtPolTerm.Focus()

            TotalBonusPaid = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            xBonusStarted = True

        Loop While xBonusStarted

    End Sub

End Class
