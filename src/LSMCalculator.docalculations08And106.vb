Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

#Region "Varrible"

#End Region
#Region "Sub"
    ''' <summary>
    ''' Dates are read by position. DOC and today are dd/mm/yyyy, and FUP is mm/yyyy. A month count
    ''' is month + year * 12, so 06/2010 gives 24126.
    ''' </summary>
    Private Sub docalculations08(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP, ByVal agetoday)
        ' this subroutine will calculate  bonus on the policies for
        ' where Bonussa is Available for WL plans
        Dim CurrentBonusRateTemp As Double = 0
        Dim acceleratedBetc As Boolean = False
        Dim dbAccelearted As Double = 0
        Dim DurationBonusZero As Integer
        Dim YearToApply As Integer
        Dim DBAccelerated As Double
        Dim FABamount As Double

        ' get the policies which are already i Accelerated Bonus Mode

        ' let see how we go on
        ' logic that will drive the processing of this routine

        ' first thing first
        ' check for Junior /species
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            ' The class depends only on the DOC month: month 4 or later gives "A", otherwise "J".
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' changed on 03/07/2014
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            ' Other status codes still fall through to BlockA, so zeros are saved and shown.
            VestedBonus = 0
            dbAccelearted = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            ' added on 02072014

            If (Mid(xPlanCode, 1, 1)) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If
            ' This must run before FUPforBonusCal is read. The whole-life path always replaces the
            ' passed xFUP with this value; the money-back path uses xFUP as passed.
            CalFUPforBonusCalculation(xPolTerm, xDOC)
            xFUP = FUPforBonusCal
            CalBonusFromTable01(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' Keeps the vested bonus as it stands here. Later branches may zero VestedBonus, but
            ' the projected total still adds this copy.
            VBsavedForMaturity = VestedBonus


            ' the vested Bonus is claculated seperately for
            ' FUP and after Fup is passed  
            ' first calculate the FUP section of Vested Bonus
            ' Vested Bonus calculation will be at the start of the 
            ' policy year only. this is done in the calbonusAll sub
            ' now multiply this Vestedbonus by the divisor
            ' calculated above
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12


            ' now similarly calculate the airthmetic age of policy  
            ' DOC is in the form "100713
            ' this will be converted to 
            DOCmm = (Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)

            ' changed on 980400 to calculate bonus when date of 
            ' this value is the duration of infor from the start of
            ' policy. deduct 1 if the servicing FSA has not passed the 
            ' anniversary day this year

            If FUPmm - DOCmm >= 12 Then
                ' get the current sa to calculate the FAB
                ' change the calculation to ensure that bonus is accumulated
                dbAccelearted = xSA
                dbAccelearted = dbAccelearted + VestedBonus
                YearToApply = 0
                YearToApply = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12
                DOCmm = (Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
                DURATIONmm = (YearToApply - DOCmm)

                ' follow up is usually entered i the DOCDIR with the
                ' relavent date of the month. Check if date in the
                ' xfup is less than with the xdoc date then
                ' make the change in the duration of records for
                ' bonus calculation

                If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                    ' An unfinished month does not count. Example: DOC 20/06/2010 and today
                    ' 10/09/2013 give 39 months, less 1 = 38.
                    DURATIONmm -= 1
                End If


                DurationInMonths = DURATIONmm Mod 12
                ' Example: 38 months gives 2 months and 3 years. A remainder of 4-8 months adds
                ' half a year and 9-11 adds a whole year, so 45 months gives 3 + 1 = 4.
                DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12

                ' now apply bonus to the record for the period applicable for the bonus
                ' for BosusSA it will be half a year
                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs += 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs += 1
                End If
                If DurationInYrs >= xPolTerm Then
                    acceleratedBetc = True
                End If

                If acceleratedBetc = False Then
                    ' Surrender and loan values start only from a rounded duration of 2 years.
                    ' Below that everything is zeroed and the zeros are still saved.
                    If DurationInYrs >= 2 Then
                        FindSVrateWL(agetoday, DurationInYrs)
                        SV = dbAccelearted * SVfactorWL / 100
                        LV = SV * 0.9
                        ' LV is 90% of SV rounded down to a multiple of 250. Example: SV 12,345
                        ' gives 11,110.5, which becomes 11,000.
                        LV = LV - LV Mod 250
                    Else
                        MsgBox("Duration Less Than 1 Years." & xPol, MsgBoxStyle.Information, u.strCompany)
                        dbAccelearted = 0
                        VestedBonus = 0
                        SV = 0
                        LV = 0
                    End If
                End If
            Else
                ' transsfer SA to SAatt08
                dbAccelearted = 0
                VestedBonus = 0
                SV = 0
                LV = 0
            End If '  DOCmm - fupmm>12
            ' here is the accelerated bonus part
            ' if already hit remove from the scope of calculations
            If acceleratedBetc = False Then
                DurationBonusZero = FUPmm - DOCmm
                DurationBonusZero -= DurationBonusZero Mod 12
                ' These are whole years from DOC to FUP. Example: 40 months gives 36, which is 3
                ' years.
                DurationBonusZero = DurationBonusZero / 12

                ' The remaining years of term that still earn bonus. Example: a 20-year term with
                ' 3 years gives 17.
                YearToApply = xPolTerm - DurationBonusZero

                CurrentBonusRateTemp = 0
                If DurationBonusZero >= 3 Then

                    FindCurrentBonusRate(5, xPolTerm, xPPT)
                    ' 5 is for BonusRate from table035 current bonus rate
                    DBAccelerated = (xSA * BonuscurrentRate * YearToApply) / 1000


                    ' added on 020997
                    ' instead of applying the FAB rate for the duration of in force from the
                    ' FUP, currently calculate the FAB foir the whole policy term
                    FindFAB(xSA, xPolTerm)
                    ' this will return us all the FABrate for the whole term

                    FABamount = (xSA * FABrate) / 1000
                    ' added 04/01/97 to include the VestedBonus while calculating
                    ' the DbAccelarted
                    ' replace the assignment with just addision as the vestedbonus is 
                    ' is already there in the fab

                    CurrentBonusRateTemp = xSA + FABamount + VBsavedForMaturity + DBAccelerated

                Else
                    CurrentBonusRateTemp = 0
                End If
            End If ' If Not Acceleratedbetc
        End If

BlockA:
        If acceleratedBetc = False Then
            DoUpdatePolmasWithvalues(xPol, VestedBonus, dbAccelearted, SV, LV, CurrentBonusRateTemp)
            ' bonus will be calculated
            ShowData(xPol)
        Else
            acceleratedBetc = False
            txtPolTerm.Focus()
            dbAccelearted = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            ' A policy at or past its term reaches here once: values are zeroed, the flag is
            ' cleared, and this jump saves those zeros and shows the policy. CurrentBonusRateTemp
            ' is still 0 because the projection was skipped.
            GoTo BlockA
        End If

    End Sub
    ''' <summary>
    ''' Same steps as the whole-life routine, but for money-back plans it checks the premium mode
    ''' cycle and uses a paid-up factor and SV rates by term.
    ''' </summary>
    Private Sub docalculations106(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        ' this subroutine calculatres the edcumulated bonus amount of money back
        Dim acceleratedBetc As Boolean = False
        Dim CalTrue As Boolean = False
        Dim DBAccelerated As Double
        Dim nofupinYears As Integer
        Dim nothBonusinYears As Integer
        ' added on 6th aug 2002
        ' Every Money Back Bonus changes are not converted thru the normal
        ' savtovestbonus method، instead it will be dynamically calculated 
        ' by the procedure findfabmoneyback.
        ' this process will be diferent from the present one as rather then
        ' applyinng it over the seperate fup and after fup time periods, it will
        ' be applied on the total annual period and converted to the paidup
        ' period.
        ' immdiately fup date is passed. the favorable condition to enable the
        ' calculation to be passed will be master.bonussa field and should be
        ' null and bypass flag should be false.
        ' to facilitate this simple tablearray should have no changes.

        ' SA variable passed will be the bonussa


        Dim CurrentBonusRateTemp As Double = 0
        Dim DurationBonusZero As Integer ' added por user interface
        Dim YearToApply As Integer
        Dim BonusAccelerated As Double
        Dim FABamount As Double
        Dim NotInMultipleOfMode As Boolean = False
        ' get the policies which are already i Accelerated Bonus Mode

        ' let see how we go on
        ' logic that will drive the processing of this routine

        ' first thing first
        ' check for Junior /species
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' changed on 03/07/2014
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            DBAccelerated = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            ' added on 02072014

            If (Mid(xPlanCode, 1, 1)) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If

            CalBonusFromTable05(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = VestedBonus
            ' the vested Bonus is calculated seperately for
            ' FUP and after Fup is passed  
            ' first calculate the FUP section of Vested Bonus
            ' Vested Bonus calculation will be at the start of the 
            ' policy year only. this is done in the calbonusAll sub
            ' now multiply this Vestedbonus by the divisor
            ' calculated above
            nofupinYears = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            If xMode = "Y" Then
                ' annual mode
                ' changed on 970714 as this will confuse the bases of splitting
                ' bonus considering the ppt
                nofupinYears = 12
            ElseIf xMode = "H" Then
                nofupinYears = 6
            ElseIf xMode = "Q" Then
                nofupinYears = 3
            ElseIf xMode = "M" Then
                nofupinYears = 1
            End If

            ' check whether the elapsed difference between the FUp and Doc
            ' is the multiplr of mode if not skip the period
            ' if not fup is past already then only search for the policy to
            ' guard against the intitlal rcprdsC

            NotInMultipleOfMode = If(((FUPmm - DOCmm) Mod nofupinYears) = 0, False, True)

            If NotInMultipleOfMode = False Then

                ' Money-back values need at least 36 months from DOC to FUP; otherwise all values
                ' are zero.
                If FUPmm - DOCmm >= 36 Then

                    ' calculate the paidup Years
                    nothBonusinYears = FUPmm - DOCmm
                    ' Whole paid years feed the paid-up factor, which is per thousand of SA. The
                    ' vested bonus is then added.
                    nothBonusinYears = (nothBonusinYears - nothBonusinYears Mod 12) / 12

                    ' find the PaidUp Factor
                    ' added on 070902 to avoid premature calc
                    FindPaidUpFactorMB(xPlanCode, nothBonusinYears)

                    ' multiply the resuyt by the SA and divide by thousand to get the Factored Value
                    DBAccelerated = (xSA * PaidUpFactorMB) / 1000

                    ' added on 121198 to add already calculated vested bonus 
                    DBAccelerated = DBAccelerated + VestedBonus

                    ' now similarly calculate the airthmetic age of policy  
                    YearToApply = 0
                    YearToApply = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12


                    ' now similarly calculate the airthmetic age of policy  
                    DOCmm = (Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)

                    DURATIONmm = (YearToApply - DOCmm)

                    ' follow up is usually entered i the DOCDIR with the
                    ' relavent date of the month. Check if date in the
                    ' xfup is less than with the xdoc date then
                    ' make the change in the duration of records for
                    ' bonus calculation

                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm -= 1
                    End If


                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12

                    ' now apply bonus to the record for the period applicable for the bonus
                    ' for the paidup time it will a twelth of a year
                    ' changed on 140100 as it will half a year
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs += 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs += 1
                    End If
                    If DurationInYrs >= xPolTerm Then
                        acceleratedBetc = True
                    End If
                    If acceleratedBetc = False Then
                        ' changed on 15052000 as the sv is to be applied from
                        ' year 3 onwards
                        If DurationInYrs >= 3 Then

                            FindSVrate(xPolTerm, DurationInYrs)

                            SV = DBAccelerated * SVrate / 100
                            LV = SV * 0.9
                            LV = LV - LV Mod 250
                        Else
                            DBAccelerated = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    ' transsfer SA to SAatt08
                    DBAccelerated = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If acceleratedBetc = False Then
                    ' here is the accelerated bonus part
                    ' if already hit remove from the scope of calculations

                    DurationBonusZero = FUPmm - DOCmm
                    DurationBonusZero -= DurationBonusZero Mod 12
                    DurationBonusZero = DurationBonusZero / 12

                    YearToApply = xPolTerm - DurationBonusZero

                    CurrentBonusRateTemp = 0
                    If DurationBonusZero >= 3 Then

                        FindCurrentBonusRateMB(xPlanCode, xPolTerm, xPolTerm)

                        BonusAccelerated = (xSA * BonuscurrentRate * YearToApply) / 1000

                        ' added on 020997


                        FindFABMoneyBack(xSA, xPolTerm)

                        ' added 04/01/97 to include the VestedBonus while calculating
                        ' the DbAccelarted
                        ' replace the assignment with just addision as the vestedbonus is 
                        ' is already there in the fab

                        ' change from the MB calculation. as the current bonus is included in
                        ' the mb cal, the current bonus should be included in the
                        ' MB col instead of DbAccelerated

                        FABamount = (xSA * FABrate) / 1000
                        ' The xSA * 0 term means SA adds nothing to the money-back total, unlike
                        ' the whole-life total.
                        CurrentBonusRateTemp = xSA * 0 + FABamount + VBsavedForMaturity + BonusAccelerated
                    Else
                        CurrentBonusRateTemp = 0
                    End If '  xFUP - xDOC >= 12
                End If ' If Not Acceleratedbetc
            End If
        End If

BlockA:

        If acceleratedBetc = False Then
            ' The save is skipped only when the months from DOC to FUP are not a whole number of
            ' premium periods. CalTrue, set only in the at-term path, forces the save after that
            ' path's jump.
            If Not (CalTrue = False And NotInMultipleOfMode <> False) Then
                CalTrue = False
                DoUpdatePolmasWithvalues(xPol, VestedBonus, DBAccelerated, SV, LV, CurrentBonusRateTemp)
                ShowData(xPol)
            End If
            ' The body runs at most once. An off-cycle FUP clears the flag, puts focus on the DOC
            ' box and leaves without saving.
            Do While NotInMultipleOfMode
                NotInMultipleOfMode = False
                txtDOC.Focus()
                Exit Sub
            Loop
        Else
            acceleratedBetc = False
            txtPolTerm.Focus()
            DBAccelerated = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            CalTrue = True
            ' CalTrue makes the save at BlockA run after this reset, so the at-term policy is
            ' stored with zeros.
            GoTo BlockA
        End If
    End Sub
#End Region
End Class
