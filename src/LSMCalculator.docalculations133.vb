' Works out a plan-133 policy's paid-up value, surrender and loan values and maturity amount from
' its commencement date, first unpaid premium month, premium mode and term. It then writes them
' with DoUpdatePolmasWithvalues and redisplays them with ShowData. Results pass through form-level
' fields such as VestedBonus, SV, LV and AorJ, which the bonus, rate and update helpers also use.
' Stop flags set during the calculation are cleared in the labelled blocks at the end, each after
' fixing the values to write, and control jumps back until the update is reached.
Imports System.Management
Imports System.Net.Mail
Imports System
Imports System.IO.StringReader
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dates are read by character position: xDOC and txttoday as dd/mm/yyyy, xFUP as mm/yyyy.
    ''' </summary>
    Private Sub docalculations133(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, _
                                        ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim VBG, outstandingBalance As Double
        outstandingBalance = 0
        Dim updatedone As Boolean
        Dim mismatchFound As Boolean
        Dim stopUpdateNotComplete As Boolean
        Dim stopUpdatePaidUp As Boolean
        Dim stopUPDATEcomplete As Boolean
        Dim BonusFactor As Integer
        Dim survivalinYrs As Integer

        Dim dtToday As Date
        Dim xToday As Integer
        Dim xsv, xfab As Double
        updatedone = False
        stopUpdateNotComplete = False
        stopUpdatePaidUp = False
        stopUPDATEcomplete = False
        mismatchFound = False
        VBG = 0

        ' Commencement months April to December give A and January to March give J, which is
        ' passed to CalBonusFromTable133.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' Any other status still reaches the update at the end and writes zeros.
        If Not (StatusCode = "21" Or StatusCode = "31" Or _
                StatusCode = "41" Or StatusCode = "42" Or _
                StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            VBG = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If
            CalBonusFromTable133(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            ' Kept here because VestedBonus may be zeroed below, while the maturity amount still
            ' uses it.
            VBsavedForMaturity = VestedBonus
            BonusFactor = 0

            ' Both dates become absolute month counts, so their difference is the number of months
            ' paid.
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            If xMode = "Y" Then
                BonusFactor = 12
            ElseIf xMode = "H" Then
                BonusFactor = 6
            ElseIf xMode = "Q" Then
                BonusFactor = 3
            ElseIf xMode = "M" Then
                BonusFactor = 1
            End If
            ' A paid span that is not a whole number of instalments skips every value and the
            ' update, and sends focus to txtDOC.
            mismatchFound = ((FUPmm - DOCmm) Mod BonusFactor <> 0)
            If Not mismatchFound Then

                If (FUPmm - DOCmm) >= 36 Then
                    ' Instalments paid over instalments payable, times the sum assured. For
                    ' example, quarterly with 60 months paid, PPT 20 and SA 100000 gives
                    ' 20/80*100000 = 25000.
                    VBG = CInt((FUPmm - DOCmm) / BonusFactor * xSA / (xPPT * 12 / BonusFactor))
                    VBG += VestedBonus
                    Dim YrOnTab As Integer = 0

                    YrOnTab = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = YrOnTab - DOCmm
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1

                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    ' A remainder of 4 to 8 months adds half a year and 9 to 11 months adds a full
                    ' year, so 62 months gives 5, 66 gives 5.5 and 69 gives 6.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs += 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs += 1
                    End If

                    stopUpdatePaidUp = (DurationInYrs >= xPolTerm)
                    If Not stopUpdatePaidUp Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = VBG * SVrate / 100
                            LV = SV * 0.9
                            ' Rounded down to a multiple of 250. For example, SV 31000 gives
                            ' 27900, minus 150, which is 27750.
                            LV = LV - (LV Mod 250)
                        Else
                            VBG = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If


                Else
                    VBG = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If


                If Not stopUpdatePaidUp Then

                    survivalinYrs = FUPmm - DOCmm
                    survivalinYrs = survivalinYrs - (survivalinYrs Mod 12)
                    survivalinYrs = survivalinYrs / 12
                    Dim NoOfBonusYets As Integer
                    NoOfBonusYets = xPolTerm - survivalinYrs
                    outstandingBalance = 0
                    dtToday = Today
                    ' Only the year is used, so FUPmm < xToday - 6 means a first unpaid premium
                    ' before June of the previous year. With 2024, 05/2023 gives 24281 < 24282,
                    ' while 06/2023 does not.
                    xToday = dtToday.Year * 12

                    If survivalinYrs >= 3 Then
                        stopUpdateNotComplete = (FUPmm < xToday - 6)
                    Else
                        stopUPDATEcomplete = (FUPmm < xToday - 6)
                    End If
                    If Not stopUPDATEcomplete Then
                        If Not stopUpdateNotComplete Then
                            FindCurrentBonusRate(133, xPolTerm, xPPT)
                            xsv = xSA * BonuscurrentRate * NoOfBonusYets / 1000
                            FindFAB(xSA, xPolTerm)
                            xfab = xSA * FABrate / 1000
                            ' The sum of the sum assured, the final additional bonus, the bonus
                            ' vested so far and the bonus projected at the current rate for the
                            ' remaining years.
                            outstandingBalance = xSA + xfab + VBsavedForMaturity + xsv
                        End If
                    End If
                End If

            End If
        End If
1:      If Not stopUPDATEcomplete Then
2:          If Not stopUpdateNotComplete Then
4:              If Not stopUpdatePaidUp Then
                    ' A mismatch pass never sets updatedone, so only that pass skips the write.
                    If (mismatchFound = True And updatedone = False) = False Then
                        updatedone = False
                        DoUpdatePolmasWithvalues(xPol, VestedBonus, VBG, SV, LV, outstandingBalance)
                        ShowData(xPol)
                    End If
6:                  If Not mismatchFound Then Exit Sub
7:                  mismatchFound = False
                    txtDOC.Focus()
                    GoTo 6
                End If
5:              stopUpdatePaidUp = False
                ' A policy past its term is written with all values zero.
                txtPolTerm.Focus()
                VBG = 0
                VestedBonus = 0
                SV = 0
                LV = 0
                MV = 0
                updatedone = True
                GoTo 4
            End If
3:          stopUpdateNotComplete = False
            ' A policy lapsed with three or more years paid stores its paid-up value in place of
            ' the maturity amount.
            outstandingBalance = VBG

            updatedone = True
            GoTo 2
        End If
8:      stopUPDATEcomplete = False
        ' Under three years paid means under 36 months, so the other values were already zeroed
        ' above.
        outstandingBalance = 0
        updatedone = True
        GoTo 1
    End Sub
End Class
