' Works out surrender, loan and terminal bonus figures for two policy plans (165 and 167) from a
' policy's commencement date, first-unpaid-premium date, mode, term and sum assured, then writes
' them back through DoUpdatePolmasWithvalues and redisplays them with ShowData. Both routines read
' and overwrite form-level fields such as StatusCode, SV, LV, MV, VestedBonus, FUPmm, DOCmm and
' the duration fields, so their results depend on what ran before them. Dates are parsed by fixed
' character positions, and both routines finish by jumping back to a shared label so that a
' with-profits case is written out as zeros.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form


#Region " Life 65 code "

    ''' <summary>
    ''' Values plan 165 from a guaranteed table value plus compounded premiums. xFUP is read as
    ''' month in characters 1-2 and year in 4-7, and xDOC as month in 4-5 and year in 7-10.
    ''' </summary>
    Private Sub docalculations165(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP, ByVal xmodalprm, ByVal xdob)
        Dim IAAIndBonus As Double = 0
        Dim TerminalBonus165 As Double = 0
        Dim NextBonusFound As Boolean = False
        Dim WithProfitsBonus As Boolean = False
        Dim Surrendered As Boolean = False
        Dim AccumBon165 As Double = 0
        Dim index As Integer

        ' Only policies with one of these six status codes are valued; any other status zeroes the
        ' shared value fields, and those zeros are written back at the end.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or _
            StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            AccumBon165 = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            Dim PAYmode As Integer = 0
            Dim NumInArreas As Integer = 0
            Dim missedModalPrem, missedAnnPrem As Double
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)

            ' PAYmode is the number of months between payments and NumInArreas the number of
            ' payments a year; for example, quarterly with a modal premium of 300 gives an annual
            ' premium of 1200 and a monthly premium of 100.
            If xMode = "Y" Then
                PAYmode = 12
                NumInArreas = 1
            ElseIf xMode = "H" Then
                PAYmode = 6
                NumInArreas = 2
            ElseIf xMode = "Q" Then
                PAYmode = 3
                NumInArreas = 4
            ElseIf xMode = "M" Then
                PAYmode = 1
                NumInArreas = 12
            End If
            missedAnnPrem = xmodalprm * NumInArreas
            missedModalPrem = missedAnnPrem / 12 'per mt
            ' The policy counts as surrendered when the months from commencement to the first
            ' unpaid premium are not a whole number of payment periods; for example, quarterly
            ' with 42 months elapsed gives 42 Mod 3 = 0, so it is not surrendered.
            Surrendered = Not (((FUPmm - DOCmm) Mod PAYmode) = 0)
            If Not Surrendered Then
                If ((FUPmm - DOCmm) >= 36) Then
                    AccumBon165 = 0
                    DURATIONmm = FUPmm - DOCmm
                    ' One month is taken off when today's day of month falls before the
                    ' commencement day, so only complete months are counted.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm -= 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    IAAIndBonus = 0

                    ' Once the completed years reach the premium paying term, no surrender value
                    ' is worked out and the with-profits branch at the end takes over.
                    If DurationInYrs >= xPPT Then
                        WithProfitsBonus = True
                    End If

                    If Not WithProfitsBonus Then
                        If DurationInYrs >= 3 Then
                            getEntryAge(xdob, xDOC)
                            getGMV165(EntryAge, DurationInYrs)
                            ' The table rate from getGMV165 is treated as a percentage of the
                            ' monthly premium.
                            gmv165 = gmv165 * missedModalPrem / 100
                            Dim AccumBon As Double = 0
                            index = DurationInYrs
                            ' Adds the growth of one year's premium compounded at LA165 percent
                            ' for each year from the duration down to 1; with 1200 a year, LA165
                            ' of 5 and 3 years this is 1200 × (0.157625 + 0.1025 + 0.05) = 372.15.
                            Do
                                AccumBon = AccumBon + missedAnnPrem * ((1 + (LA165 / 100)) ^ index) - missedAnnPrem
                                index -= 1
                            Loop While index > 0
                            ' Up to nine years the surrender value is the table value alone, and
                            ' after that the accumulated growth is added.
                            If DurationInYrs <= 9 Then
                                SV = gmv165
                            Else
                                SV = gmv165 + AccumBon
                            End If

                            IAAIndBonus = SV
                            ' The loan value is 90% of SV rounded down to a multiple of 250; for
                            ' example, an SV of 10300 gives 9270 and then 9250.
                            LV = SV * 0.9
                            LV = LV - (LV Mod 250)
                        Else
                            AccumBon165 = 0
                            VestedBonus = 0
                            SV = 0
                            IAAIndBonus = SV
                            LV = 0
                        End If
                    End If
                Else
                    AccumBon165 = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If
                ' The terminal figure repeats the surrender calculation over the full policy term
                ' instead of the elapsed years.
                If Not WithProfitsBonus Then
                    getEntryAge(xdob, xDOC)
                    getGMV165(EntryAge, xPolTerm)
                    gmv165 = gmv165 * missedModalPrem / 100
                    Dim AccumBon As Double = 0
                    index = xPolTerm
                    Do
                        AccumBon = AccumBon + missedAnnPrem * ((1 + (LA165 / 100)) ^ index) - missedAnnPrem
                        index -= 1
                    Loop While index > 0
                    SV = gmv165 + AccumBon

                    TerminalBonus165 = SV
                    TerminalBonus165 = Math.Round(SV)
                End If
            End If
        End If

' Reached after the calculation and again by the GoTo further down. A surrendered policy skips the
' write-back and leaves the routine on the second pass through NextBonusNotFoundYet.
nextboniscurrtermbon:
        If Not WithProfitsBonus Then
            'SAME BONUS ALREADY DECLARED
            If NextBonusFound Or Not Surrendered Then
                NextBonusFound = False
                VestedBonus = 0
                DoUpdatePolmasWithvalues(xPol, VestedBonus, AccumBon165, IAAIndBonus, LV, TerminalBonus165)
                ShowData(xPol)
            End If
NextBonusNotFoundYet:
            If Not Surrendered Then
                Exit Sub
            End If
            Surrendered = False
            Me.txtDOC.Focus() 'force the records pointer to "refresh"
            GoTo NextBonusNotFoundYet
        Else
            'WITH PROFITS BONUS
            WithProfitsBonus = False
            Me.txtPolTerm.Focus()      'force the records pointer to "refresh"
            AccumBon165 = 0
            VestedBonus = 0
            SV = 0
            IAAIndBonus = SV
            LV = 0
            MV = 0
            NextBonusFound = True
            GoTo nextboniscurrtermbon
        End If
    End Sub

#End Region

#Region " Life 67 code "

    ''' <summary>
    ''' Values plan 167 from the paid-up share of the sum assured plus a vested bonus that grows
    ''' each year.
    ''' </summary>
    Private Sub docalculations167(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim TerminalBonus As Double = 0
        Dim WithProfitsBonus As Boolean = False
        Dim AccumBon As Double = 0
        Dim FUPyy, FUPmt, FUPmonths, DOCyy, DOCmt, BonusYears As Integer
        Dim FUPmode, outstandingterm As Integer



        ' AorJ is set from the commencement month: month 4 or later gives "A", and months 1-3 give
        ' "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or _
            StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            AccumBon = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' FUPyy holds characters 1-2, which FUPmonths treats as the month, and FUPmt holds the
            ' year.
            FUPyy = Mid(xFUP, 1, 2)
            FUPmt = Mid(xFUP, 4, 4)
            FUPmonths = (FUPmt * 12) + FUPyy 'months

            DOCyy = Mid(xDOC, 4, 2)
            DOCmt = Mid(xDOC, 7, 4)
            ' BonusYears is the number of whole years from commencement to the first unpaid
            ' premium.
            BonusYears = FUPmonths - (DOCyy + (DOCmt * 12))
            BonusYears -= BonusYears Mod 12
            BonusYears = BonusYears / 12 ' frm mths to yrs

            ' The first five years earn 50 per 1000 of the sum assured and later years earn 40, 44
            ' or 48 by term; for example, a sum assured of 100000, a term of 20 and 8 years gives
            ' 25000 + 13200 = 38200.
            If BonusYears < 6 Then
                VestedBonus = xSA * 50 * BonusYears / 1000
            ElseIf xPolTerm < 16 Then
                VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 40 * (BonusYears - 5) / 1000)
            ElseIf xPolTerm = 20 Then
                VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 44 * (BonusYears - 5) / 1000)
            ElseIf xPolTerm = 25 Then
                VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 48 * (BonusYears - 5) / 1000)
            End If
            VBsavedForMaturity = VestedBonus

            FUPmode = 0 'for calculating due prem and IAA-SV
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            If xMode = "Y" Then
                FUPmode = 12
            ElseIf xMode = "H" Then
                FUPmode = 6
            ElseIf xMode = "Q" Then
                FUPmode = 3
            ElseIf xMode = "M" Then
                FUPmode = 1
            End If

            ' The calculation goes ahead only when a whole number of payment periods has elapsed;
            ' otherwise SV and LV are zeroed.
            If ((FUPmm - DOCmm) Mod FUPmode) = 0 Then
                If (FUPmm - DOCmm >= 36) Then
                    ' The paid-up amount is the payments made times the sum assured divided by the
                    ' payments due over the premium term; for example, yearly with 60 months paid
                    ' and a 20-year term gives 5/20 of the sum assured.
                    AccumBon = CInt((((FUPmm - DOCmm) / FUPmode) * xSA) / (xPPT * 12 / FUPmode))
                    AccumBon = AccumBon + VestedBonus
                    Dim TodayMM As Integer = 0
                    ' Duration here runs from commencement to today's date in txttoday, not to the
                    ' first unpaid premium.
                    TodayMM = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    DURATIONmm = TodayMM - DOCmm
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm -= 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    ' Leftover months of 4 to 8 add half a year and 9 to 11 add a whole year
                    ' before the duration is compared with the term.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then DurationInYrs = DurationInYrs + 0.5 Else If DurationInMonths > 8 Then DurationInYrs = DurationInYrs + 1
                    If DurationInYrs >= xPolTerm Then
                        WithProfitsBonus = True
                    End If

                    If Not WithProfitsBonus = True Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPolTerm, DurationInYrs)
                            ' SVrate is set by FindSVrate and applied as a percentage of the
                            ' paid-up amount plus the vested bonus.
                            SV = (AccumBon * SVrate) / 100

                            LV = SV * 0.9
                            LV = LV - (LV Mod 250)
                        Else
                            AccumBon = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If

                Else
                    AccumBon = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0

                End If

                'TERMINAL BONUS
                If Not WithProfitsBonus = True Then
                    FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    ' Although named outstandingterm, this is the number of whole years elapsed
                    ' from commencement to the first unpaid premium.
                    outstandingterm = FUPmm - DOCmm

                    outstandingterm -= outstandingterm Mod 12
                    outstandingterm = outstandingterm / 12 ' frm mths to yrs

                    Dim outstandingprempd As Integer = xPolTerm - outstandingterm

                    TerminalBonus = 0
                    If outstandingterm >= 3 Then
                        Dim IB1, GiftShare, TerminalBonus2, MVpc As Double

                        ' IB1 is the bonus for the first five years at 50 per 1000, and
                        ' TerminalBonus2 is the bonus for the remaining term years at the rate
                        ' that matches the term.
                        IB1 = (50 * xSA * 5) / 1000

                        GiftShare = 0
                        If xPolTerm < 16 Then
                            GiftShare = 40
                        ElseIf xPolTerm = 20 Then
                            GiftShare = 44
                        ElseIf xPolTerm = 25 Then
                            GiftShare = 48
                        End If
                        TerminalBonus2 = (((xPolTerm - 5) * GiftShare) * xSA) / 1000
                        FindFAB(xSA, xPolTerm)
                        MVpc = xSA * FABrate / 1000
                        ' For example, a sum assured of 100000 and a term of 20 gives 100000 +
                        ' MVpc + 25000 + 66000.
                        TerminalBonus = xSA + MVpc + IB1 + TerminalBonus2
                    Else
                        TerminalBonus = 0
                    End If

                End If
            Else
                SV = 0
                LV = 0
            End If

        End If

' When the duration has reached the term, the values are zeroed and the jump back writes those
' zeros through the update.
nextboniscurrtermbon:
        If Not WithProfitsBonus = True Then
            DoUpdatePolmasWithvalues(xPol, VestedBonus, AccumBon, SV, LV, TerminalBonus)
            ShowData(xPol)
        Else
            WithProfitsBonus = False
            Me.txtPolTerm.Focus()      'force the records pointer to "refresh"
            AccumBon = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            GoTo nextboniscurrtermbon
        End If


    End Sub

#End Region

End Class
