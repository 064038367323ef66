' Computes the modal premium for plan 48 from the form's inputs. It first checks mode, premium
' term and basic sum assured, then prices the basic cover from a tabular rate adjusted for mode
' and size. Riders follow in a fixed chain: accident benefit, term rider, critical illness rider,
' then premium waiver, each adding its modal premium into txtTotalModalPremium. A later rider is
' reached only when every earlier one had a non-blank sum assured that is a multiple of 1000.
' Rates are read from the shared fields TPrate, TRrate, CIRate and PWBRate right after each lookup
' call, and the finished total is copied to POLICY_MASTER.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

#Region "CALCULATE PREMIUM ACCIDENT 48"
    Private Sub calprm048()

        ' Set when a ticked, eligible rider has an empty sum assured box. The message is shown at
        ' that point, and the flag stops every rider after it in the chain.
        Dim CIBlank As Boolean = False
        Dim TRBlank As Boolean = False
        Dim ABBlank As Boolean = False

        ' True when a rider sum assured is not a multiple of 1000. Such a value skips clamping and
        ' pricing, and the matching message is shown at the end of the method. Because each
        ' failure stops the later riders, at most one of these three messages appears per run.
        Dim ValidateCIR As Boolean = False
        Dim validateTR As Boolean = False
        Dim validateAB As Boolean = False

        Dim ValidateAllCondition As Boolean = False
        ' Every step below runs only for plan code 48; any other plan leaves all the premium
        ' fields untouched.
        If Val(pmPLANCODE.Text) = 48 Then

            ' ==================================================BASIC SA CALCULATION STARTS =======================================================
            If pmMODE.Text = "Single" Then
                ' Accident benefit is forced off for Single mode and on for every other mode, so
                ' the user's tick is overwritten on each calculation.
                cbAB.Checked = False
            Else
                cbAB.Checked = True
            End If

            ' The two mismatch checks require that Single mode and a premium term of 1 always go
            ' together; either one alone stops the calculation.
            If pmMODE.Text = "Single" And Val(pmpremiumterm.Text) <> 1 Then
                MsgBox("Mode and Premium term mismatched", vbInformation, u.strCompany)
                pmMODE.Focus()
            ElseIf Val(pmpremiumterm.Text) = 1 And pmMODE.Text <> "Single" Then
                MsgBox("Mode and Premium term mismatched", vbInformation, u.strCompany)
                pmpremiumterm.Focus()
            ElseIf Val(PMSumAssured.Text) < 50000 Or Val(PMSumAssured.Text) Mod 5000 > 0 Then
                MsgBox("Sum Assured less than 50000 or not multiple of 5000.", vbInformation, u.strCompany)
            Else

                ' Only TPrate is read after this lookup. The divisions below treat it as a yearly
                ' rate per 1000 of sum assured.
                Call FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                ' Mode adjusts the rate: yearly 3% off, half yearly 1.5% off, Monthly - Ordinary a
                ' 5% loading. Quarterly and Single keep the table rate.
                If pmMODE.Text = "Yearly" Then
                    TPrate = TPrate - (TPrate * 3 / 100)
                ElseIf pmMODE.Text = "Half Yearly" Then
                    TPrate = TPrate - (TPrate * 1.5 / 100)
                ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                    TPrate = TPrate + (TPrate * 5 / 100)
                End If

                ' A flat deduction for larger sums assured, skipped for Single. 50000 gets no
                ' deduction because the first band starts at 55000. Example: a table rate of 50
                ' becomes 48.5 yearly, then 47.5 for SA 100000.
                If pmMODE.Text = "Single" Then
                    TPrate = TPrate - 0
                ElseIf Val(PMSumAssured.Text) >= 55000 And Val(PMSumAssured.Text) <= 100000 Then
                    TPrate = TPrate - 1
                ElseIf Val(PMSumAssured.Text) >= 105000 Then
                    TPrate = TPrate - 2
                End If

                ' The divisor is 1000 times the number of instalments per year, so 100000 × 47.5 /
                ' 1000 gives 4750 yearly. At the half yearly rate of 48.25 (50 less 1.5%, less 1),
                ' 100000 × 48.25 / 2000 is 2412.5, which rounds to 2412 because Math.Round uses
                ' banker's rounding. Any mode text not listed here, including Monthly - Ordinary,
                ' falls to the twelve-instalment branch.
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


                'ACCIDENT CALCULATION

                If pmMODE.Text = "Single" Then
                    ' With these boxes cleared, ABBlank and validateAB stay False, so the pricing
                    ' step below still runs and writes 0 into txtABprm.
                    txtABsa.Text = ""
                    txtABprm.Text = ""
                Else
                    If cbAB.Checked = False Then
                        txtABsa.Text = ""
                        txtABprm.Text = ""
                    ElseIf Val(EntryAge.Text) <= 17 Then
                        cbAB.Checked = False
                        txtABsa.Text = ""
                        txtABprm.Text = ""
                    Else
                        If txtABsa.Text <> "" Then
                            ' The clamps run in order: raise to 50000, cap at the basic sum
                            ' assured, then cap at 5000000. The basic sum assured is at least
                            ' 50000, so the result stays between 50000 and the smaller of the two
                            ' caps.
                            validateAB = (Val(txtABsa.Text) Mod 1000 > 0)
                            If validateAB = False Then
                                If Val(txtABsa.Text) < 50000 Then
                                    txtABsa.Text = "50000"
                                End If
                                If Val(txtABsa.Text) > Val(PMSumAssured.Text) Then
                                    txtABsa.Text = PMSumAssured.Text
                                End If
                                If Val(txtABsa.Text) > 5000000 Then
                                    txtABsa.Text = "5000000"
                                End If
                            End If
                        Else
                            MsgBox("Accident Benefit SA Blank", vbInformation, u.strCompany)
                            txtABsa.Focus()
                            ' Stops all later riders and the final total update, so the total
                            ' keeps only the basic premium.
                            ABBlank = True
                        End If
                    End If
                End If

                If validateAB = False Then
                    If ABBlank = False Then
                        ' The accident premium is 1 per 1000 of its sum assured per year, with no
                        ' rate lookup. Example: 200000 gives 200 yearly; half yearly, the total
                        ' gains 100 and the box shows 100.
                        txtABprm.Text = Math.Round(((Val(txtABsa.Text) / 1000)))
                        If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtABprm.Text)
                        ElseIf pmMODE.Text = "Half Yearly" Then
                            ' The total gains the exact fraction while the rider box shows a
                            ' rounded instalment. For monthly, 200 / 12 adds about 16.67 to the
                            ' total but the box shows 17. The total is only rounded at the end.
                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtABprm.Text) / 2
                            txtABprm.Text = Math.Round(Val(txtABprm.Text) / 2)
                        ElseIf pmMODE.Text <> "Quarterly" Then
                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtABprm.Text) / 12
                            txtABprm.Text = Math.Round(Val(txtABprm.Text) / 12)
                        Else
                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtABprm.Text) / 4
                            txtABprm.Text = Math.Round(Val(txtABprm.Text) / 4)
                        End If

                        'TERM RIDER CALCULATION


                        If Val(pmPLANCODE.Text) <> 5 Then
                            If cbTRsa.Checked = False Then
                                cbTRsa.Checked = False
                                txtTRSA.Text = ""
                                txtTRprm.Text = ""
                            ElseIf Val(EntryAge.Text) <= 17 Or (Val(EntryAge.Text) + Val(pmpolicyterm.Text)) >= 61 Or (Val(pmpolicyterm.Text)) <= 9 Then
                                cbTRsa.Checked = False
                                txtTRSA.Text = ""
                                txtTRprm.Text = ""
                            Else
                                If txtTRSA.Text <> "" Then
                                    validateTR = (Val(txtTRSA.Text) Mod 1000 > 0)
                                    If validateTR = False Then
                                        ' Same clamp order as accident benefit, with a floor of
                                        ' 100000 and a cap of 2500000. A basic sum assured under
                                        ' 100000 pulls the value back below the floor.
                                        If Val(txtTRSA.Text) < 100000 Then
                                            txtTRSA.Text = "100000"
                                        End If
                                        If Val(txtTRSA.Text) > Val(PMSumAssured.Text) Then
                                            txtTRSA.Text = PMSumAssured.Text
                                        End If
                                        If Val(txtTRSA.Text) > 2500000 Then
                                            txtTRSA.Text = "2500000"
                                        End If
                                    End If
                                Else
                                    MsgBox("Term Rider SA Blank", vbInformation, u.strCompany)
                                    txtTRSA.Focus()
                                    TRBlank = True
                                End If
                            End If
                            If validateTR = False Then
                                If TRBlank = False Then
                                    ' Only TRrate is read after this lookup, as a rate per 1000 of
                                    ' the rider sum assured. When the rider is off or ineligible,
                                    ' the blank sum assured makes this premium 0.
                                    Call FindTermRiderRateSPLP(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                    txtTRprm.Text = Math.Round(((Val(txtTRSA.Text) * TRrate) / 1000))
                                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtTRprm.Text)
                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtTRprm.Text) / 2
                                        txtTRprm.Text = Math.Round(Val(txtTRprm.Text) / 2)
                                    ElseIf pmMODE.Text <> "Quarterly" Then
                                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtTRprm.Text) / 12
                                        txtTRprm.Text = Math.Round(Val(txtTRprm.Text) / 12)
                                    Else
                                        txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtTRprm.Text) / 4
                                        txtTRprm.Text = Math.Round(Val(txtTRprm.Text) / 4)
                                    End If

                                    'CRITICAL ILLNES RATE CALCULATION


                                    If cbCIR.Checked = False Then
                                        cbCIR.Checked = False
                                        txtCIRsa.Text = ""
                                        txtCIRprm.Text = ""
                                    ElseIf Val(EntryAge.Text) <= 17 Or (Val(EntryAge.Text) + Val(pmpolicyterm.Text)) >= 61 Or (Val(pmpolicyterm.Text)) <= 9 Then
                                        cbCIR.Checked = False
                                        txtCIRsa.Text = ""
                                        txtCIRprm.Text = ""
                                    Else
                                        If txtCIRsa.Text <> "" Then
                                            ValidateCIR = (Val(txtCIRsa.Text) Mod 1000 > 0)
                                            If ValidateCIR = False Then
                                                ' Floor of 50000, then cap at the basic sum assured,
                                                ' then cap at 500000.
                                                If Val(txtCIRsa.Text) < 50000 Then
                                                    txtCIRsa.Text = "50000"
                                                End If
                                                If Val(txtCIRsa.Text) > Val(PMSumAssured.Text) Then
                                                    txtCIRsa.Text = PMSumAssured.Text
                                                End If
                                                If Val(txtCIRsa.Text) > 500000 Then
                                                    txtCIRsa.Text = "500000"
                                                End If
                                            End If
                                        Else
                                            MsgBox("Critical Illness Rider SA Blank", vbInformation, u.strCompany)
                                            txtCIRsa.Focus()
                                            CIBlank = True
                                        End If
                                    End If
                                    If ValidateCIR = False Then
                                        If CIBlank = False Then
                                            ' Only CIRate is read after this lookup. Its mode
                                            ' adjustment differs from the basic rate: 2% off
                                            ' yearly, 1% off half yearly, and a 5% loading for
                                            ' Monthly - Ordinary.
                                            Call FindCIRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                            If pmMODE.Text = "Yearly" Then
                                                CIRate = CIRate - CIRate * 2 / 100
                                            ElseIf pmMODE.Text = "Half Yearly" Then
                                                CIRate = CIRate - CIRate * 1 / 100
                                            ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                                                CIRate = CIRate + CIRate * 5 / 100
                                            End If
                                            ' Size bands apply only in Single mode: 100000 to
                                            ' 199999 takes 0.25 off the rate, and 200000 or more
                                            ' takes 0.5 off.
                                            If pmMODE.Text = "Single" Then
                                                If Val(txtCIRsa.Text) > 99999 And Val(txtCIRsa.Text) < 200000 Then
                                                    CIRate = CIRate - 0.25
                                                ElseIf Val(txtCIRsa.Text) > 199999 Then
                                                    CIRate = CIRate - 0.5
                                                End If
                                            End If
                                            ' Example: SA 200000 at an adjusted rate of 3 gives
                                            ' 600 a year; quarterly, the total gains 150 and the
                                            ' box shows 150.
                                            txtCIRprm.Text = Math.Round(((Val(txtCIRsa.Text) * CIRate) / 1000))
                                            If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text)
                                            ElseIf pmMODE.Text = "Half Yearly" Then
                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text) / 2
                                                txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 2)
                                            ElseIf pmMODE.Text <> "Quarterly" Then
                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text) / 12
                                                txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 12)
                                            Else
                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text) / 4
                                                txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 4)
                                            End If

                                            'PREMIUM WAIVER CALC - new
                                            txtPWBsa.Text = Math.Round(Val(txtTRprm.Text) + Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text))
                                            ' The waiver sum assured set just above is the sum of
                                            ' the displayed modal term rider, accident and basic
                                            ' premiums; the critical illness premium is not
                                            ' included. Single mode has no waiver, so both boxes
                                            ' become 0.
                                            If pmMODE.Text = "Single" Then
                                                txtPWBsa.Text = 0
                                                txtPWBprm.Text = 0
                                            Else
                                                Call FINDPWBriderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                                ' PWBRate is applied per 100 of the waiver sum
                                                ' assured, not per 1000. Example: a waiver sum
                                                ' assured of 5000 at rate 2 gives 100.
                                                txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * PWBRate / 100)
                                            End If


                                            ' The running total may carry fractions from the rider
                                            ' instalments, and this is the only place it is
                                            ' rounded before being shown and copied to
                                            ' POLICY_MASTER.
                                            txtTotalModalPremium.Text = Math.Round(Val(txtTotalModalPremium.Text) + Val(txtPWBprm.Text))
                                            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text

                                            ' A negative basic or total premium blanks both boxes
                                            ' here, after the total has already been copied to
                                            ' POLICY_MASTER.
                                            If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                                                MsgBox("Please enter only valid values", vbInformation, u.strCompany)
                                                txtTotalModalPremium.Text = ""
                                                txtBasicSAModalPremium.Text = ""
                                            End If
                                            ValidateAllCondition = True
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            txtTotalModalPremium.Text = Math.Round(Val(txtTotalModalPremium.Text))
                        End If
                    End If
                End If
            End If
        Else
            ValidateAllCondition = True
        End If

        ' These checks run after the chain has stopped. The flag that is set moves focus to the
        ' box whose sum assured is not a multiple of 1000.
        If ValidateCIR = True Then
            MsgBox("Critical Illness Rider SA to be multiple of 1000", vbInformation, u.strCompany)
            txtCIRsa.Focus()
        End If
        If validateTR = True Then
            MsgBox("Term Rider SA to be multiple of 1000", vbInformation, u.strCompany)
            txtTRSA.Focus()
        End If
        If validateAB = True Then
            MsgBox("Accident Benefit SA to be multiple of 1000", vbInformation, u.strCompany)
            txtABsa.Focus()
        End If

    End Sub
#End Region

End Class
