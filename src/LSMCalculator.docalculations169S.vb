' Computes vested bonus, surrender value and reduced paid-up value for one policy, then saves and
' redisplays them. CalFUPforBonusCalculation supplies the bonus due date through FUPforBonusCal,
' and FindSVrate supplies SVrate. The results go into form-level fields (VestedBonus, SV, LV, MV,
' DURATIONmm and others) before DoUpdatePolmasWithvalues and ShowData read them.
Partial Public Class LSMCalculator
    Inherits Form

    ''' <summary>
    ''' Dates are read by position: xDOC as dd/mm/yyyy and xFUP as mm/yyyy. The xFUP passed in is
    ''' replaced before it is used.
    ''' </summary>
    Private Sub docalculations169S(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim RPUnderwriting, RP As Double
        Dim xmaturityDOB, BD, BM, BY, VY, VM As Integer
        Dim SB, maturitySB As Double

        RP = 0
        SB = 0

        ' Commencement months 1 to 3 set AorJ to "J"; all other months set "A".
        If Val(Mid(xDOC, 4, 2)) < 4 Then AorJ = "J" Else AorJ = "A"

        ' Only the six listed status codes get values. Any other status clears them, and RP stays
        ' 0.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            SB = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            CalFUPforBonusCalculation(xPolTerm, xDOC)
            xFUP = FUPforBonusCal
            BM = Mid(xFUP, 1, 2)
            BY = Mid(xFUP, 4, 4)
            BD = (BY * 12) + BM
            xmaturityDOB = Mid(xDOC, 4, 2)
            VY = Mid(xDOC, 7, 4)
            ' Whole years from commencement to the bonus due date. Example: DOC 15/06/2010 and FUP
            ' 03/2016 give 69 months, cut to 60, so VY is 5.
            VM = (BD - (xmaturityDOB + (VY * 12)))
            VM = VM - VM Mod 12
            VY = VM / 12

            ' The first five years earn 50 per thousand of sum assured. Later years earn 32, 34,
            ' 36 or 38, depending on the term band.
            If VY < 6 Then
                VestedBonus = (xSA * 50 * VY) / 1000
            ElseIf xPolTerm < 11 Then
                VestedBonus = (((xSA * 50) * 5) / 1000) + (((xSA * 32) * (VY - 5)) / 1000)
            ElseIf xPolTerm > 10 And xPolTerm < 16 Then
                VestedBonus = (((xSA * 50) * 5) / 1000) + (((xSA * 34) * (VY - 5)) / 1000)
            ElseIf xPolTerm > 15 And xPolTerm < 21 Then
                VestedBonus = (((xSA * 50) * 5) / 1000) + (((xSA * 36) * (VY - 5)) / 1000)
            ElseIf xPolTerm > 20 Then
                VestedBonus = (((xSA * 50) * 5) / 1000) + (((xSA * 38) * (VY - 5)) / 1000)
            End If

            VBsavedForMaturity = VestedBonus
            SB = xSA
            SB = SB + VestedBonus
            Dim DocYear As Integer = 0

            DocYear = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            DURATIONmm = DocYear - DOCmm

            ' Counts only completed months by dropping one when today's day is before the
            ' commencement day.
            If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1
            DurationInMonths = DURATIONmm Mod 12
            DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12

            ' Leftover months 4 to 8 add half a year, and 9 or more add a full year. So 5 years 9
            ' months becomes 6.
            If DurationInMonths > 3 And DurationInMonths < 9 Then
                DurationInYrs = DurationInYrs + 0.5

            ElseIf DurationInMonths > 8 Then
                DurationInYrs = DurationInYrs + 1

            End If

            If Not DurationInYrs >= xPolTerm Then

                ' Surrender value needs at least three rounded years. Below that, bonus and values
                ' are zeroed.
                If DurationInYrs >= 3 Then
                    FindSVrate(xPolTerm, DurationInYrs)
                    SV = (SB * SVrate) / 100
                Else
                    SB = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)

                DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)

                RPUnderwriting = FUPmm - DOCmm
                RPUnderwriting = RPUnderwriting - RPUnderwriting Mod 12
                RPUnderwriting = RPUnderwriting / 12

                xmaturityDOB = xPolTerm - RPUnderwriting
                RP = 0

                If RPUnderwriting >= 3 Then

                    maturitySB = (((50 * xSA) * 5) / 1000)

                    Dim rpMat As Double = 0

                    If xPolTerm < 11 Then
                        rpMat = 32
                    ElseIf xPolTerm > 10 And xPolTerm < 16 Then
                        rpMat = 34
                    ElseIf xPolTerm > 15 And xPolTerm < 21 Then
                        rpMat = 36
                    ElseIf xPolTerm > 20 Then
                        rpMat = 38
                    End If

                    Dim insertRPposition As Double = (((xPolTerm - 5) * rpMat) * xSA) / 1000

                    ' Example: sum assured 100000 with a 12-year term gives 100000 + 25000 +
                    ' 7×34×100 = 148800.
                    RP = xSA + (maturitySB) + insertRPposition

                Else
                    RP = 0
                End If
            Else
                ' When the duration reaches the term, focus returns to the term box and all values
                ' are cleared.
                txtPolTerm.Focus()
                SB = 0
                VestedBonus = 0
                SV = 0
                LV = 0
                MV = 0
            End If
        End If

        ' LV is zeroed on every path before saving.
        LV = 0

        DoUpdatePolmasWithvalues(xPol, VestedBonus, SB, SV, LV, RP)
        ShowData(xPol)
    End Sub

End Class
