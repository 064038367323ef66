' Works out the paid-up value, vested bonus, surrender and loan values and a projected maturity
' value for a plan 149 policy, then writes them into the form's text boxes. Rates come from helper
' calls whose results are read back from shared form fields such as vestedbonus, svRATE,
' BonuscurrentRate and FABrate, so each helper runs before its field is used. The nested loops at
' the end decide which values reach the screen and which message is shown, then leave the method.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations149(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC _
                                           , ByVal xFUP)
        Dim nextDue As Double = 0

        ' maturity, polterm and ppt are set only when the paid months fit whole installments;
        ' loop1 makes the display loops run again after a case has been handled.
        Dim maturity As Boolean = False
        Dim polterm As Boolean = False
        Dim ppt As Boolean = False
        Dim DifDocFUPm As Boolean = False
        Dim loop1 As Boolean = False
        Dim MatValue As Double = 0

        'VAL() for conv to. NUMBER
        'Mid(xFUP, 4, 4) these 4 for YY if mode Years
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

        If CmbStatusCode.Text <> "Others" Then

            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            CalBonusFromTable133(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            ' Kept apart because vestedbonus is cleared when fewer than 36 months are paid, while
            ' the maturity value still adds this saved bonus.
            VBsavedForMaturity = vestedbonus '' localy it varries when rechoose FAB MAT FPFS


            Dim xx As Integer, yy As Integer
            ' Both dates become month counts (month + year × 12), so xx − yy is the months from
            ' commencement to the first unpaid premium; DOC 15/03/2010 and FUP 03/2014 give 48.
            xx = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12

            yy = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            Dim x As Integer = 0

            If Mid(xMode, 1, 1) = "Y" Then
                x = 12
            ElseIf Mid(xMode, 1, 1) = "H" Then
                x = 6
            ElseIf Mid(xMode, 1, 1) = "Q" Then
                x = 3
            ElseIf Mid(xMode, 1, 1) = "M" Then
                x = 1
            ElseIf Mid(xMode, 1, 1) = "S" Then
                x = 1
            End If

            ' True when the months are not a whole number of installments, such as 10 months in
            ' quarterly mode; that case only shows the DOC/FUP error below.
            If (xx - yy) Mod x = 0 Then DifDocFUPm = False Else DifDocFUPm = True

            If DifDocFUPm = False Then

                If (xx - yy) >= 36 Then
                    ' Paid-up sum assured in proportion to installments paid: x 3, 48 months, PPT
                    ' 20, SA 100000 gives 16 / 80 × 100000 = 20000.
                    nextDue = CInt(((xx - yy) / x * xSA) / (xPPT * 12 / x))
                    nextDue = nextDue + vestedbonus


                    Dim xxx As Integer = 0
                    xxx = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12
                    ''ye begining punda unda ho year k month
                    m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
                    Dim doozMyMM As Double
                    doozMyMM = xxx - m.docMM  'doc kay saal months hain 

                    ' A month is not counted while today's day is still before the DOC day.
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid((xDOC), 1, 2)) Then doozMyMM = doozMyMM - 1
                    'kaat lia against poltermyvwala months
                    Dim bazaMonths, Years As Double
                    bazaMonths = doozMyMM Mod 12    ''taky months nikaal saky
                    Years = (doozMyMM - (doozMyMM Mod 12)) / 12   '' saalon say months nkl jain
                    ' Leftover months of 4 to 8 add half a year and 9 to 11 a full year, so 41
                    ' months gives 3.5 years.
                    If bazaMonths > 3 And bazaMonths < 9 Then Years = Years + 0.5 Else If bazaMonths > 8 Then Years = Years + 1

                    If Years >= xPolTerm Then maturity = True Else maturity = False
                    If maturity = False Then
                        FindSVrate(xPolTerm, Years)
                        SV = nextDue * svRATE / 100
                        LV = SV * 0.9
                        ' Loan value is 90% of the surrender value cut down to a multiple of 250:
                        ' SV 21111 gives 18999.9 and then 18750.
                        LV = LV - LV Mod 250

                        FindSVrate(xPolTerm, Years)

                        SV = nextDue * svRATE / 100

                        LV = SV * 0.9

                        LV = LV - LV Mod 250
                    End If
                Else
                    nextDue = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                End If
                If maturity = False Then
                    Dim polTermInYears1, ppt1, PolTermInYears2 As Integer
                    polTermInYears1 = (xx - yy)
                    polTermInYears1 = polTermInYears1 - (polTermInYears1 Mod 12)
                    polTermInYears1 = polTermInYears1 / 12   ''SAALON MAY CONVERT

                    ' Remaining premium years, over which future bonus is projected.
                    ppt1 = xPPT - polTermInYears1 ''is say mjy ppt ka panga lagana hy

                    MatValue = 0
                    ' This local hides the form's TodayDate box; only its year is used, so
                    ' PolTermInYears2 is January of this year in months.
                    Dim TodayDate As Date = Today
                    PolTermInYears2 = TodayDate.Year * 12 '' ye ab months may convert hoa hy
                    ' With at least 3 years paid ppt, otherwise polterm, flags a first unpaid
                    ' premium more than 6 months before that mark; either flag skips the
                    ' projection.
                    If polTermInYears1 >= 3 Then ppt = (xx < (PolTermInYears2 - 6)) Else polterm = xx < PolTermInYears2 - 6 'not in first three years 
                    If polterm = False Then
                        If ppt = False Then
                            FindCurrentBonusRate(149, xPPT, xPPT)

                            Dim mmm As Double
                            ' Bonus per thousand for the remaining years: SA 100000, rate 50, 10
                            ' years gives 50000.
                            mmm = xSA * BonuscurrentRate * ppt1 / 1000
                            FindFAB(xSA, xPPT)

                            Dim LLL As Double
                            LLL = xSA * FABrate / 1000

                            MatValue = xSA + LLL + VBsavedForMaturity + mmm

                        End If
                    End If
                End If

            End If
        Else
            vestedbonus = 0
            nextDue = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        ' These loops act as jumps: a flag is cleared, values adjusted and loop1 set so the loop
        ' reruns until the boxes are filled or the error is shown, then the method exits.
        Do
            If polterm = False Then
                Do
                    If ppt = False Then
                        Do
                            If maturity = False Then
                                If DifDocFUPm = False Or loop1 = True Then
                                    loop1 = False

                                    txtVB.Text = Math.Round(vestedbonus, 0)
                                    txtPV.Text = Math.Round(nextDue, 0)
                                    txtSV.Text = Math.Round(SV, 0)
                                    txtLV.Text = Math.Round(LV, 0)
                                    txtMatValue.Text = Math.Round(MatValue, 0)
                                End If

                                Do
                                    ' With aligned months this leaves at once; otherwise the error
                                    ' shows once and the next pass leaves without touching the
                                    ' boxes.
                                    If DifDocFUPm = False Then Exit Sub
                                    DifDocFUPm = False : MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                                Loop While True
                            End If
                            ' Maturity case: values are zeroed and the inner loop reruns to write
                            ' those zeros.
                            maturity = False : MsgBox("It is the case of Maturity." & xPol, MsgBoxStyle.Information, m.strCompany)
                            nextDue = 0
                            vestedbonus = 0
                            SV = 0
                            LV = 0
                            MV = 0
                            loop1 = True
                        Loop While loop1 = True
                    End If
                    ppt = False
                    ' With 3 or more years paid, the maturity box shows the paid-up value instead.
                    MatValue = nextDue
                    loop1 = True
                Loop While loop1 = True
            End If
            polterm = False
            MatValue = 0
            loop1 = True
        Loop While loop1 = True

    End Sub
End Class
