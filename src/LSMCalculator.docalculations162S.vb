' Computes bonus, surrender, loan and maturity figures for one policy from its commencement date,
' paid-up month, term, sum assured and premium mode, then stores and displays them. Dates are read
' by position, with commencement as day/month/year and the paid-up date as month/year, and both
' are turned into month counts for comparison. The routine reads and writes shared form fields
' (StatusCode, AorJ, VestedBonus, SV, LV, MV, SVrate, FABrate and the month counters), so
' FindSVrate and FindFAB must run before SVrate and FABrate are read. The results then go to
' DoUpdatePolmasWithvalues and ShowData.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Globalization.CultureInfo

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub docalculations162S(xPol, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)

        Dim xWPDonly, FABamount, FAB, SVwithoutFAB, premFor45, xMaturityValue As Double
        Dim cY, cM, DMMnow, Dfrommm, Dfromyyyy, VestPeriod, valueMMY, valueYYYY, xFUPmm As Integer
        Dim DONE As Boolean
        Dim pMode As Integer

        xMaturityValue = 0
        DONE = False
        xWPDonly = 0

        ' A commencement month of 4 or later gives "A", and January to March gives "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Policies whose status is outside these six codes get zero values and skip every
        ' calculation below.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or
           StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0 : xWPDonly = 0 : SV = 0 : LV = 0 : MV = 0
        Else
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            valueMMY = CInt(Mid(xFUP, 1, 2))
            valueYYYY = CInt(Mid(xFUP, 4, 4))
            xFUPmm = valueYYYY * 12 + valueMMY
            Dfrommm = CInt(Mid(xDOC, 4, 2))
            Dfromyyyy = CInt(Mid(xDOC, 7, 4))

            ' Whole years paid are counted as completed years only, so 29 months gives 24 months
            ' and a VestPeriod of 2.
            cM = xFUPmm - (Dfrommm + Dfromyyyy * 12)
            cM = cM - cM Mod 12
            VestPeriod = cM / 12

            ' Bonus accrues at 50 per thousand of sum assured for the first five years, then at
            ' 40, 44 or 48 by term. For example, with an SA of 100000, a term of 20 and a
            ' VestPeriod of 8, the bonus is 25000 + 13200 = 38200.
            If VestPeriod < 6 Then
                VestedBonus = ((xSA * 50) * VestPeriod) / 1000
            ElseIf xPolTerm < 16 Then
                VestedBonus =
                ((xSA * 50) * 5 / 1000) + ((xSA * 40) * (VestPeriod - 5)) / 1000
            ElseIf xPolTerm = 20 Then
                VestedBonus =
                ((xSA * 50) * 5 / 1000) + ((xSA * 44) * (VestPeriod - 5)) / 1000
            ElseIf xPolTerm = 25 Then
                VestedBonus =
                ((xSA * 50) * 5 / 1000) + ((xSA * 48) * (VestPeriod - 5)) / 1000
            End If

            ' The bonus is kept before later branches may zero VestedBonus.
            VBsavedForMaturity = VestedBonus

            pMode = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            If xMode = "Y" Then
                pMode = 12
            ElseIf xMode = "H" Then
                pMode = 6
            ElseIf xMode = "Q" Then
                pMode = 3
            ElseIf xMode = "M" Then
                pMode = 1
            End If

            ' Values are computed only when the months paid are a whole number of premium periods
            ' for the mode.
            If (FUPmm - DOCmm) Mod pMode = 0 Then
                If FUPmm - DOCmm >= 12 Then
                    xWPDonly = xSA
                    xWPDonly += VestedBonus

                    DMMnow = 0
                    DMMnow = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = DMMnow - DOCmm
                    ' If today's day is earlier than the commencement day, the current month is
                    ' not yet complete.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm -= 1
                    End If

                    DurationInMonths = (DURATIONmm) Mod 12
                    DurationInYrs = ((DURATIONmm) - (DURATIONmm Mod 12)) / 12 'True duration is DurationInYrs + DurationInMonths

                    ' Leftover months of 4 to 8 count as half a year, and 9 to 11 count as a full
                    ' year.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs += 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs += 1
                    End If

                    DONE = (DurationInYrs >= xPolTerm)
                    If Not DONE Then
                        If DurationInYrs >= 1 Then
                            FindSVrate(xPolTerm, DurationInYrs) 'returns SVrate

                            ' LV is 90% of SV, rounded down to a multiple of 250. For example, an
                            ' SV of 45100 gives 40590, which becomes 40500.
                            SV = (xWPDonly * SVrate) / 100
                            LV = SV * 0.9
                            LV = LV - (LV Mod 250)
                        Else
                            xWPDonly = 0 : VestedBonus = 0 : SV = 0 : LV = 0
                        End If
                    End If
                Else
                    xWPDonly = 0 : VestedBonus = 0 : SV = 0 : LV = 0
                End If 'FUPmm - DOCmm >= 12

                If Not DONE Then

                    FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12

                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

                    cM = FUPmm - DOCmm
                    cM = cM - cM Mod 12
                    cY = cM / 12

                    xMaturityValue = 0

                    ' cY repeats the completed-years count from the paid-up months, and it must be
                    ' at least 3 for a maturity value.
                    If cY >= 3 Then 'NO FAB if before 3 years

                        ' This is the bonus for the first five years at 50 per thousand.
                        premFor45 = ((50 * xSA) * 5) / 1000

                        FAB = 0 'set at zero for conditional adjusting
                        If xPolTerm < 16 Then
                            FAB = 40
                        ElseIf xPolTerm = 20 Then
                            FAB = 44
                        ElseIf xPolTerm = 25 Then
                            FAB = 48
                        End If

                        ' This is the bonus for the years after five, at the term's rate per
                        ' thousand.
                        SVwithoutFAB = ((((xPolTerm - 5) * FAB * xSA) / 1000))

                        ' FindFAB sets the shared FABrate, which is applied per thousand of sum
                        ' assured.
                        FindFAB(xSA, xPolTerm)
                        FABamount = (xSA * FABrate) / 1000

                        xMaturityValue = (xSA + FABamount + premFor45 + SVwithoutFAB)

                    Else
                        xMaturityValue = 0
                    End If 'cY>=3

                End If 'dones

            Else 'misfit of FUP premiums

            End If 'Frequeny of popaov checking as mode period to FUP

        End If 'DOC<>Lapsed

        ' When DONE is True, the first pass clears the values and resets DONE, so the second pass
        ' writes those zeros and exits.
        Do
            'in all other Sub-s for each product
            If Not DONE Then
                DoUpdatePolmasWithvalues(xPol, VestedBonus, xWPDonly, SV, LV, xMaturityValue)
                ShowData(xPol)
                Exit Do
            Else
                DONE = False
                txtPolTerm.Focus()
                xWPDonly = 0 : VestedBonus = 0 : SV = 0 : LV = 0 : MV = 0
            End If
        Loop

    End Sub

End Class
