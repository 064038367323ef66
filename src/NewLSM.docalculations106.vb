' Computes a policy's paid-up value, surrender and loan values and an expected maturity value,
' then shows them in the form's text boxes. Dates are read as two-digit day, two-digit month and
' four-digit year, and turned into month counts (month + year × 12) so that periods can be found
' by subtraction. It fills the form-level fields vestedbonus, SV, LV and MV through helper
' lookups, and reads vestedbonus right after CalBonusFromTable05. Lapse, death, surrender and
' maturity cases are flagged first and applied at the end, in that order.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.SQLite


Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations106(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim Lapsed, flagDead, flagMaturity, flagSurrender As Boolean
        Dim PV, YrsLapsed As Double
        Dim DR, DOCyear, DOCmm As Double
        Dim pYear, numCounter As Integer
        Dim x As Double
        Dim YearsinForce, YrsRemaining As Integer
        Dim flagerror, flagcalerror As Boolean

        Lapsed = False
        flagDead = False
        flagMaturity = False
        flagSurrender = False
        flagcalerror = False
        flagerror = False
        PV = 0

        ' Policies whose DOC month is January to March get "J"; all other months get "A".
        If Val(Mid(xDOC, 4, 2)) < 4 Then
            AorJ = "J"
        Else
            AorJ = "A"
        End If
        If CmbStatusCode.Text <> "Others" Then

            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If

            '-------------------------- 05  Economic APE
            CalBonusFromTable05(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            ' Keeps the bonus figure before the under-36-months branch can zero vestedbonus, so
            ' the maturity value still includes it.
            VBsavedForMaturity = vestedbonus
            numCounter = 0

            ' Despite their names, DOCmm is the FUP month count and DOCyear the DOC month count,
            ' so their difference is the number of months paid.
            DOCmm = (Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)
            DOCyear = (Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)

            ' An unrecognised mode leaves numCounter at 0. The Double Mod below then gives NaN,
            ' the check fails, and the error message branch runs.
            If Mid(xMode, 1, 1) = "Y" Then
                numCounter = 12
            ElseIf Mid(xMode, 1, 1) = "H" Then
                numCounter = 6
            ElseIf Mid(xMode, 1, 1) = "Q" Then
                numCounter = 3
            ElseIf Mid(xMode, 1, 1) = "M" Then
                numCounter = 1
            ElseIf Mid(xMode, 1, 1) = "S" Then
                numCounter = 1
            End If
            '-------check further months without years----------
            If (DOCmm - DOCyear) Mod numCounter = 0 Then
                'years in force
                If DOCmm - DOCyear >= 36 Then
                    YearsinForce = (DOCmm - DOCyear)
                    ' Keeps whole years only. For example, 54 months gives (54 - 6) / 12 = 4.
                    YearsinForce = (YearsinForce - (YearsinForce Mod 12)) / 12
                    '----------calculate paid up value based on paid up factor

                    FindPaidUpFactorMB(xPlanCode, YearsinForce)

                    PV = (xSA * PaidupFactorMB) / 1000

                    PV = PV + vestedbonus
                    '-----------calculate year number
                    pYear = 0
                    pYear = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12
                    ' Writes the shared m.docMM, so later readers see this policy's value.
                    m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
                    DR = pYear - m.docMM
                    ' A day of the month earlier than the DOC day means the current month is not
                    ' yet complete, so it is not counted.
                    If Val(Mid(TodayDate.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DR = DR - 1

                    If m.docMM + xPolTerm * 12 < pYear Then
                        flagMaturity = True
                    End If
                    If flagMaturity = False Then
                        ' Despite the name, YrsLapsed holds the leftover months beyond whole
                        ' years.
                        YrsLapsed = DR Mod 12
                        x = (DR - (DR Mod 12)) / 12
                        ' A remainder of 4 to 8 months adds half a year and 9 or more adds a full
                        ' year. For example, DR = 41 gives 3 + 0.5 = 3.5.
                        If YrsLapsed > 3 And YrsLapsed < 9 Then
                            x = x + 0.5
                        ElseIf YrsLapsed > 8 Then
                            x = x + 1
                        End If
                        If x >= xPolTerm Then
                            flagSurrender = True
                        End If
                        If flagSurrender = False Then
                            FindSVrate(xPolTerm, x)
                            SV = (PV * svRATE) / 100
                            LV = SV * 0.9
                            ' Rounds down to a multiple of 250. For example, SV 10,100 gives
                            ' 9,090, which becomes 9,000.
                            LV = LV - LV Mod 250
                        End If

                    End If
                Else
                    ' Under 36 months paid, nothing has been acquired. The flow still continues to
                    ' the maturity-value estimate below.
                    PV = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                End If
                If flagSurrender = False Then
                    If flagMaturity = False Then

                        ':::::::::::::::::::::::::::::::CURRENT ON GOING
                        YearsinForce = (DOCmm - DOCyear)
                        YearsinForce = YearsinForce - (YearsinForce Mod 12)
                        YearsinForce = (YearsinForce / 12)
                        ' Future bonus is counted only for the years not yet paid.
                        YrsRemaining = xPolTerm - YearsinForce
                        Dim today = Date.Today
                        Dim curDate = today.Year * 12
                        If YearsinForce >= 3 Then
                            ' Compares the FUP month count with the current year × 12 minus 6.
                            ' From 3 years in force the case counts as lapsed; before that it
                            ' counts as dead.
                            Lapsed = (DOCmm < curDate - 6)
                        Else
                            flagDead = (DOCmm < curDate - 6)
                        End If
                        If Lapsed = False Then
                            If flagDead = False Then
                                If Mid(xPlanCode, 1, 1) = "0" Then
                                    xPlanCode = Mid(xPlanCode, 2, 2)
                                End If
                                FindCurrentBonusRate(xPlanCode, xPolTerm, xPPT)
                                Dim BonusNB As Double = ((xSA * BonuscurrentRate) * YrsRemaining) / 1000

                                FindFAB(xSA, xPolTerm)
                                Dim FAB As Double = (xSA * FABrate) / 1000

                                ' MV is the final additional bonus, plus the bonus saved earlier,
                                ' plus bonus for the remaining years.
                                MV = (xSA * 0) + FAB + VBsavedForMaturity + BonusNB
                            End If
                        End If
                    End If
                End If
            Else
                MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                flagerror = True
            End If
        Else
            vestedbonus = 0
            PV = 0
            SV = 0
            LV = 0
            MV = 0
        End If

        ' Each outcome sets flagcalerror so that the display below still runs for it.
        If flagDead Then
            flagDead = False
            MV = 0
            flagcalerror = True
        End If
        If Lapsed Then
            Lapsed = False
            MV = PV
            flagcalerror = True
        End If
        If flagSurrender Then
            flagSurrender = False
            PV = 0
            vestedbonus = 0
            SV = 0
            LV = 0
            MV = 0
            flagcalerror = True
        End If
        If flagMaturity = False Then
            ' Only the DOC/FUP error branch sets flagerror without flagcalerror, and it leaves the
            ' text boxes unchanged.
            If flagerror = False Or flagcalerror = True Then
                flagcalerror = False
                txtVB.Text = vestedbonus
                txtPV.Text = PV
                txtSV.Text = SV
                txtLV.Text = LV
                txtMatValue.Text = MV
            End If
        Else
            ' On maturity the values are zeroed but not written to the text boxes, which keep
            ' their earlier contents.
            flagMaturity = False
            MsgBox("Policy has matured", MsgBoxStyle.Information, m.strCompany)
            PV = 0
            vestedbonus = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        flagerror = False
    End Sub
End Class
