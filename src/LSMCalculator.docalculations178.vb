' Computes surrender, loan and guaranteed-benefit values for one plan-178 policy from its
' commencement date, next-due date, premium term, sum assured and payment mode, then stores and
' shows them. Dates are turned into month counts, and the bonus helpers fill form-level fields
' (VestedBonus, SVrate, FABrate, BonuscurrentRate) that this routine reads right after each call.
' Values go to DoUpdatePolmasWithvalues and then ShowData, so the stored row always matches what
' is displayed.
Imports System.Data.SQLite
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub docalculations178(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim rstemp As SQLiteDataReader

        Dim premiumPaid As Double
        Dim hh As Boolean
        Dim guarBenefit As Double = 0
        hh = False
        Dim bonusAddition As Double
        Dim modeCode As Integer
        Dim i As Integer
        Dim k As Integer
        Dim tempGuarBene As Double
        Dim tempAddBene As Double
        bonusAddition = 0
        ' Mid(xDOC, 4, 2) is the commencement month of a dd/mm/yyyy date, so months April to
        ' December give "A" and January to March give "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            bonusAddition = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            If xPPT <> 6 Then
                xPolTerm = xPPT
            Else
                If Not (xPolTerm = 10 Or xPolTerm = 15 Or xPolTerm = 20) Then
                    ' This only shows a message; the calculation still goes on with the term as
                    ' given.
                    MsgBox("pol=" & xPol & "ppt =6 " & "Pol. term should be 15/20/25" & "It is =" & xPolTerm, MsgBoxStyle.Information, u.strCompany)
                End If
            End If
            CalBonusFromTable10(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            ' VestedBonus is copied here because the branches below may zero it, while the
            ' guaranteed benefit still needs it.
            VBsavedForMaturity = VestedBonus

            modeCode = 0
            ' Month index is month plus year times 12, e.g. a due date of 03/2012 gives 24147 and
            ' a start in 04/2008 gives 24100, which is 47 months apart.
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)

            If xMode = "Y" Then
                modeCode = 12 'yrly
            ElseIf xMode = "H" Then
                modeCode = 6 'h yrly
            ElseIf xMode = "Q" Then
                modeCode = 3 'qtrly
            ElseIf xMode = "M" Then
                modeCode = 1 'mthly
            End If

            ' Values are worked out only when the months paid fit a whole number of instalments.
            If (FUPmm - DOCmm) Mod modeCode = 0 Then
                If (FUPmm - DOCmm) >= 36 Then
                    ' Paid-up sum is instalments paid over instalments due times SA, e.g. 48
                    ' months yearly with a PPT of 10 and SA 100000 gives 4 / 10 × 100000 = 40000.
                    bonusAddition = CInt(((FUPmm - DOCmm) / modeCode) * xSA / (xPPT * 12 / modeCode))
                    bonusAddition = bonusAddition + VestedBonus
                    ' DURATION month calc

                    i = 0
                    i = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)


                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    DURATIONmm = i - DOCmm
                    ' ie if pol is issued in mar 2008 and today is mar 2010 then duration is 2 years, not 1 
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If

                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    ' Leftover months of 0 to 3 are dropped, 4 to 8 add half a year and 9 to 11
                    ' add a full year, so 2 years 5 months becomes 2.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1

                    End If

                    ' When the duration has reached the premium term, no values are computed here
                    ' and the loop below stores zeros.
                    hh = DurationInYrs >= xPPT

                    If Not hh Then

                        If DurationInYrs >= 3 Then
                            Call FindSVrate(xPPT, DurationInYrs)
                            SV = bonusAddition * SVrate / 100
                            LV = SV * 0.9
                            ' Loan value is rounded down to a multiple of 250, e.g. an SV of 12345
                            ' gives 11110.5, which becomes 11000.
                            LV = LV - (LV Mod 250)

                        Else
                            bonusAddition = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else

                    bonusAddition = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not hh Then
                    'FIND GUAR BENEFIT SUCH THAT TOT PREM PAID = NO OF YRS * ANN PREM PAID
                    'SEE HOW MANY YEARS PPT ARE LEFT

                    i = FUPmm - DOCmm
                    ' i becomes full years of premium paid and k the years of premium term still
                    ' left.
                    i = i - (i Mod 12)
                    i = i / 12
                    k = xPPT - i

                    guarBenefit = 0
                    If i >= 3 Then

                        FindCurrentBonusRate(178, xPolTerm, xPPT)

                        ' Bonus and FAB rates are per thousand of sum assured.
                        tempAddBene = (xSA * BonuscurrentRate * k) / 1000

                        FindFAB(xSA, xPPT)
                        tempGuarBene = (xSA * FABrate) / 1000


                        ' Adding and then subtracting xSA leaves only the FAB amount, the vested
                        ' bonus and the projected bonus.
                        guarBenefit = (xSA + tempGuarBene + VBsavedForMaturity + tempAddBene) - xSA
                    Else
                        guarBenefit = 0
                    End If
                End If

            Else
                SV = 0
                LV = 0
            End If
        End If


        ' The loop runs at most twice: if hh is set, the values are cleared and hh is reset, so
        ' the second pass stores zeros and exits.
        Do
            If Not hh Then
                Call DoUpdatePolmasWithvalues(xPol, VestedBonus, bonusAddition, SV, LV, guarBenefit)

                Call ShowData(xPol)

                Exit Sub
            End If


            hh = False
            txtPolTerm.Focus()
            bonusAddition = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Loop While True
    End Sub


End Class
