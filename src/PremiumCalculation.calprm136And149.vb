' Calculates modal premiums for two plan codes, 149 and 136, by reading the form's plan, mode,
' term, date and sum-assured fields and writing the results back into the premium text boxes. Both
' routines call FindTabularPrm, which leaves a rate in the shared TPrate. They then load or
' discount that rate by payment mode and sum-assured band, and divide the per-thousand annual
' premium by the number of instalments. calPrm149 sets Age itself through CalAge and its
' diffyyyy/diffmm results, while calprm136 reads Age as it stands, so Age must already be set when
' calprm136 runs. The routines then add a critical illness rider for 149 or an accident benefit
' for 136.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the plan code text is exactly "149". When it is, it fills the basic,
    ''' total and rider premium boxes for that plan.
    ''' </summary>
    Private Sub calPrm149()
        Dim strTemp As Boolean = False
        Dim strError As Boolean = False

        If pmPLANCODE.Text = "149" Then
            If pmMODE.Text = "Single" Then
                MsgBox("Single Premium Mode not available", MsgBoxStyle.Information, u.strCompany)
                strError = True
                ' With strError set, the nextf block skips all calculation, so Single mode leaves
                ' the premium boxes unchanged after the message.
                GoTo nextf
            End If
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' Age goes to the nearer birthday: six months or more past it counts as the next year.
            ' For example, 34 years 7 months gives 35, and 34 years 5 months gives 34.
            If diffmm >= 6 Then
                Age = diffyyyy + 1
            Else
                Age = diffyyyy
            End If
            EntryAge.Text = Age
            FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
            ' Mode loading on the tabular rate: Yearly gets 3% off, Half Yearly 1.5% off and
            ' "Monthly - Ordinary" 5% added. Any other mode, such as Quarterly, keeps the raw
            ' rate. For example, a rate of 50 becomes 48.5 for Yearly.
            If pmMODE.Text = "Yearly" Then
                TPrate = TPrate - (TPrate * 3 / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - (TPrate * 1.5 / 100)
            ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                TPrate = TPrate + (TPrate * 5 / 100)
            End If
            ''''''''''sa adjustment
            If (Val(PMSumAssured.Text) >= 300000 And Val(PMSumAssured.Text) < 500000) Then
                TPrate = TPrate - 1
            ElseIf (Val(PMSumAssured.Text) >= 500000 And Val(PMSumAssured.Text) < 1000000) Then
                TPrate = TPrate - 1.5
            ElseIf (Val(PMSumAssured.Text) >= 1000000) Then
                TPrate = TPrate - 1.75
            End If

            ''''premium calculation
            If Val(PMSumAssured.Text) > 500000 Then
                Dim prmsliding = 0.0
                If Val(pmpolicyterm.Text) >= 5 And Val(pmpolicyterm.Text) <= 9 Then prmsliding = 2.25
                If Val(pmpolicyterm.Text) >= 10 And Val(pmpolicyterm.Text) <= 14 Then prmsliding = 1.5
                If Val(pmpolicyterm.Text) >= 15 And Val(pmpolicyterm.Text) <= 19 Then prmsliding = 1.25
                If Val(pmpolicyterm.Text) >= 20 And Val(pmpolicyterm.Text) <= 24 Then prmsliding = 1.15
                If Val(pmpolicyterm.Text) >= 25 Then prmsliding = 1

                Dim rate2 As Double = 0.0
                rate2 = TPrate - prmsliding
                If pmMODE.Text = "Yearly" Then
                    txtTotalModalPremium.Text = Math.Round(((500000 * TPrate / 1000) + (Val(PMSumAssured.Text) - 500000) * rate2 / 1000), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                ElseIf pmMODE.Text = "Half Yearly" Then
                    txtTotalModalPremium.Text = Math.Round(((500000 * TPrate / 2000) + (Val(PMSumAssured.Text) - 500000) * rate2 / 2000), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                ElseIf pmMODE.Text <> "Quarterly" Then
                    txtTotalModalPremium.Text = Math.Round(((500000 * TPrate / 12000) + (Val(PMSumAssured.Text) - 500000) * rate2 / 12000), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                Else
                    txtTotalModalPremium.Text = Math.Round(((500000 * TPrate / 4000) + (Val(PMSumAssured.Text) - 500000) * rate2 / 4000), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                End If
            Else
                If pmMODE.Text = "Yearly" Then
                    txtTotalModalPremium.Text = Math.Round((((Val(PMSumAssured.Text) * TPrate) / 1000)), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                ElseIf pmMODE.Text = "Half Yearly" Then
                    txtTotalModalPremium.Text = Math.Round((((Val(PMSumAssured.Text) * TPrate) / 2000)), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                ElseIf pmMODE.Text <> "Quarterly" Then
                    txtTotalModalPremium.Text = Math.Round((((Val(PMSumAssured.Text) * TPrate) / 12000)), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                Else
                    txtTotalModalPremium.Text = Math.Round((((Val(PMSumAssured.Text) * TPrate) / 4000)), 0)
                    txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                End If
            End If
            'Calculation of AB
            If Val(PMSumAssured.Text) < 500000 Then
                txtABsa.Text = PMSumAssured.Text
                txtABprm.Text = ""
            Else
                txtABsa.Text = 500000
                txtABprm.Text = ""
            End If
            ' Term rider and premium waiver are always cleared and unchecked for plan 149.
            cbTRsa.Checked = False
            txtTRSA.Text = ""
            txtTRprm.Text = ""
            cbPWB.Checked = False
            txtPWBsa.Text = ""
            txtPWBprm.Text = ""

            'Critical Illness Rider 
            If cbCIR.Checked = False Then
                txtCIRsa.Text = ""
                txtCIRprm.Text = ""
            Else
                ' The rider needs an entry age over 17 and an age at maturity under 61. For
                ' example, age 30 with term 30 gives 60 and passes, while term 31 fails. After
                ' clearing, the jump reaches nextf with both flags false, so a zero rider premium
                ' is computed.
                If Not (Val(EntryAge.Text) > 17 And Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61) Then
                    cbCIR.Checked = False
                    txtCIRsa.Text = ""
                    txtCIRprm.Text = ""
                    GoTo nextf
                End If
                If Not txtCIRsa.Text = "" Then
                    ' strTemp marks a rider SA that is not a multiple of 1000. It then sends the
                    ' flow to the error message at nextf.
                    strTemp = (Val(txtCIRsa.Text) Mod 1000 > 0)
                    If strTemp = False Then
                        ' The clamps run in order: raise to 100000, then cap at the basic sum
                        ' assured, then cap at 1000000. A basic sum below 100000 can therefore
                        ' pull the rider below 100000. For example, a rider SA of 50000 with a
                        ' basic sum of 80000 ends at 80000.
                        If Val(txtCIRsa.Text) < 100000 Then txtCIRsa.Text = "100000"
                        If Val(txtCIRsa.Text) > Val(PMSumAssured.Text) Then txtCIRsa.Text = PMSumAssured.Text
                        If Val(txtCIRsa.Text) > 1000000 Then txtCIRsa.Text = "1000000"
                    End If
                Else
                    MsgBox("Critical Illness Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                    txtCIRsa.Focus()
                    strError = True
                End If
            End If

' Calculation proceeds only when the rider SA was a multiple of 1000 and no blank-SA or
' Single-mode error was raised.
nextf:      If strTemp = False Then
                If strError = False Then
                    ' FindCIRiderRate leaves its result in the shared CIRate, which is then loaded
                    ' by mode like TPrate but with smaller discounts.
                    FindCIRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)
                    If pmMODE.Text = "Yearly" Then
                        CIRate = CIRate - (CIRate * 2 / 100)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        CIRate = CIRate - (CIRate * 1 / 100)
                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                        CIRate = CIRate + (CIRate * 5 / 100)
                    End If
                    If pmMODE.Text = "Single" Then
                        If Val(txtCIRsa.Text) > 99999 And Val(txtCIRsa.Text) < 200000 Then
                            CIRate = CIRate - 0.25
                        ElseIf Val(txtCIRsa.Text) > 199999 Then
                            CIRate = CIRate - 0.5
                        End If
                    End If
                    ' This is the annual rider premium per thousand. For split modes, the
                    ' unrounded instalment is added to the total, while the displayed rider
                    ' premium is rounded separately. For example, an annual 1234 in a monthly mode
                    ' adds 102.83 to the total and shows 103.
                    txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 1000)
                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text) / 2
                        txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 2)
                    ElseIf pmMODE.Text <> "Quarterly" Then
                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtCIRprm.Text) / 12)
                        txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 12)
                    Else
                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text) / 4
                        txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 4)
                    End If
                    ' A negative basic or total premium blanks both boxes. The rounding below then
                    ' turns the blank total into 0.
                    If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                        MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                        txtTotalModalPremium.Text = ""
                        txtBasicSAModalPremium.Text = ""
                    End If
                    ' The total is rounded only here, after the fractional rider instalment has
                    ' been added.
                    txtTotalModalPremium.Text = Math.Round(Val(txtTotalModalPremium.Text))
                End If
            Else
                MsgBox("Critical Illness Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                txtCIRsa.Focus()
                strError = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs only when the plan code's numeric value is 136. It uses the Age already held by the
    ''' form rather than recomputing it.
    ''' </summary>
    Private Sub calprm136()
        Dim abMismatch As Boolean = False
        Dim cirMismatch As Boolean = False
        Dim trsaMismatch As Boolean = False
        Dim abError As Boolean = False
        Dim strError As Boolean = False

        If Val(pmPLANCODE.Text) = 136 Then
            ' A mode starting with "S" is treated as single premium, which needs a premium term of
            ' 1. Any other mode must not have a term of 1.
            If Mid(pmMODE.Text, 1, 1) = "S" Then
                trsaMismatch = (Val(pmpremiumterm.Text) <> 1)
            End If
            If Not trsaMismatch Then
                If Not Mid(pmMODE.Text, 1, 1) = "S" Then
                    cirMismatch = (Val(pmpremiumterm.Text) = 1)
                End If
                If Not cirMismatch Then
                    FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                    If pmMODE.Text = "Yearly" Then
                        TPrate = TPrate - (TPrate * 3 / 100)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        TPrate = TPrate - (TPrate * 1.5 / 100)
                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                        TPrate = TPrate + (TPrate * 5 / 100)
                    End If
                    ' Single-premium policies get smaller sum-assured rebates than regular ones.
                    ' For example, SA 600000 takes 3 off the rate when paid regularly but only 1
                    ' when paid as a single premium.
                    If Not Mid(pmMODE.Text, 1, 1) = "S" Then
                        If (Val(PMSumAssured.Text) >= 100000 And Val(PMSumAssured.Text) < 250000) Then
                            TPrate = TPrate - 1
                        ElseIf (Val(PMSumAssured.Text) >= 250000 And Val(PMSumAssured.Text) < 500000) Then
                            TPrate = TPrate - 2
                        ElseIf (Val(PMSumAssured.Text) >= 500000 And Val(PMSumAssured.Text) < 2000000) Then
                            TPrate = TPrate - 3
                        ElseIf (Val(PMSumAssured.Text) >= 2000000 And Val(PMSumAssured.Text) < 5000000) Then
                            TPrate = TPrate - 4
                        ElseIf (Val(PMSumAssured.Text) >= 5000000) Then
                            TPrate = TPrate - 5
                        End If
                    Else
                        If (Val(PMSumAssured.Text) >= 100000 And Val(PMSumAssured.Text) < 250000) Then
                            TPrate = TPrate - 0
                        ElseIf (Val(PMSumAssured.Text) >= 250000 And Val(PMSumAssured.Text) < 500000) Then
                            TPrate = TPrate - 0
                        ElseIf (Val(PMSumAssured.Text) >= 500000 And Val(PMSumAssured.Text) < 2000000) Then
                            TPrate = TPrate - 1
                        ElseIf (Val(PMSumAssured.Text) >= 2000000 And Val(PMSumAssured.Text) < 5000000) Then
                            TPrate = TPrate - 1.5
                        ElseIf (Val(PMSumAssured.Text) >= 5000000) Then
                            TPrate = TPrate - 2
                        End If
                    End If
                    ' Single is priced like Yearly, as one annual-basis amount per thousand.
                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                        txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                    ElseIf pmMODE.Text <> "Quarterly" Then
                        txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0)
                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                    Else
                        txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                    End If
                    'Accident Benefit
                    If (cbAB.Checked = False) Then
                        txtABsa.Text = ""
                        txtABprm.Text = ""
                    Else
                        ' Accident benefit needs an entry age over 17. Jumping to nextAB with both
                        ' flags false still runs the premium step with a blank SA, giving 0, so
                        ' the total equals the basic premium.
                        If Val(EntryAge.Text) <= 17 Then
                            cbAB.Checked = False
                            txtABsa.Text = ""
                            txtABprm.Text = ""
                            GoTo nextAB
                        End If
                        If Not txtABsa.Text = "" Then
                            ' abMismatch marks an SA that is not a multiple of 1000. The clamps
                            ' then run in order: at least 50000, at most the basic sum assured,
                            ' and at most 5000000.
                            abMismatch = (Val(txtABsa.Text) Mod 1000 > 0)
                            If abMismatch = False Then
                                If Val(txtABsa.Text) < 50000 Then txtABsa.Text = "50000"
                                If Val(txtABsa.Text) > Val(PMSumAssured.Text) Then txtABsa.Text = PMSumAssured.Text
                                If Val(txtABsa.Text) > 5000000 Then txtABsa.Text = "5000000"
                            End If
                        Else
                            MsgBox("Accident Benefit SA Blank", MsgBoxStyle.Information, u.strCompany)
                            txtABsa.Focus()
                            abError = True
                        End If
                    End If

nextAB:                 'Calculation of AB rate
                    If abMismatch = False Then
                        If abError = False Then
                            ' Single-premium policies never carry the accident benefit, so it is
                            ' cleared here even if it was selected.
                            If Mid(pmMODE.Text, 1, 1) = "S" Then
                                txtABprm.Text = ""
                                txtABsa.Text = ""
                                cbAB.Checked = False
                            ElseIf pmMODE.Text = "Yearly" Then
                                ' The accident benefit premium is 1 per thousand per year, split
                                ' by mode. For example, 200000 gives 200 Yearly, 100 Half Yearly,
                                ' 17 monthly and 50 Quarterly.
                                txtABprm.Text = Math.Round(Val(txtABsa.Text) / 1000)
                            ElseIf pmMODE.Text = "Half Yearly" Then
                                txtABprm.Text = Math.Round(Val(txtABsa.Text) / 2000)
                            ElseIf pmMODE.Text <> "Quarterly" Then
                                txtABprm.Text = Math.Round(Val(txtABsa.Text) / 12000)
                            Else
                                txtABprm.Text = Math.Round(Val(txtABsa.Text) / 4000)
                            End If
                            ' The total is rebuilt from the basic premium plus the rider premium,
                            ' not added to the earlier total, so repeated runs do not accumulate.
                            txtTotalModalPremium.Text = Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text)
                            If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                                MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                                txtTotalModalPremium.Text = "" : txtBasicSAModalPremium.Text = ""
                            End If
                        End If
                    Else
                        MsgBox("Accident Benefit SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                        txtABsa.Focus()
                        abError = True
                    End If

                Else
                    ' A non-single mode was chosen with a premium term of 1.
                    MsgBox("Mismatch in mode and premium payment term.", MsgBoxStyle.Information, u.strCompany)
                    strError = True
                End If
            Else
                ' A single-premium mode was chosen with a premium term other than 1.
                MsgBox("Mismatch in mode and premium payment term.", MsgBoxStyle.Information, u.strCompany)
                strError = True
            End If
        End If
    End Sub

End Class
