' Prices plan 178 on this form: a basic modal premium from the tabular rate with mode loading and
' large-sum rebates, then optional accident benefit, term rider, critical illness and premium
' waiver riders, each validated, clamped and priced, with the total shown here and copied to
' POLICY_MASTER. Rates come from shared fields filled by CalAge, FindTabularPrm and the rider
' lookups called on the way. Boolean flags sw1 to sw7 and nested Do loops take the place of jumps:
' a failed check sets a flag that skips every later step, and the loops at the end show the
' matching message and leave. When an insured minor needs a premium waiver, a numeric proposer's
' age sends control to the proposer pricing at the end. Control then goes round once more,
' skipping all pricing, only to recompute the total.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    'Subroutines
    '1.calprm178

    Private Sub calprm178()
        ' sw1 marks the second pass after a minor's proposer age is priced, sw2 a numeric proposer
        ' age, sw3 a finished calculation, sw4, sw5 and sw6 a critical illness, term rider or
        ' accident benefit sum assured that is not a multiple of 1000, and sw7 an error already
        ' reported.
        Dim sw1, sw2, sw3, sw4, sw5, sw6, sw7 As Boolean
        Dim numpproposerage As Integer
        ' ABrate stays 0 for any term pair not listed below, which makes the accident benefit
        ' premium 0.
        Dim ABrate As Double = 0.0
        sw1 = False
        sw2 = False
        sw3 = False
        sw4 = False
        sw5 = False
        sw6 = False
        sw7 = False
        ' Holds the InputBox reply; it is converted near the end only when sw2 shows it was
        ' numeric.
        Dim numage As String = Nothing
        Do
            ' On the first pass only plan 178 is priced; any other plan sets sw3 and drops to the
            ' exit loops, which leave without changing the form. On the second pass sw1 lets
            ' control back in, but every pricing block is skipped.
            If sw1 = True OrElse pmPLANCODE.Text = "178" Then
                If Not sw1 Then
                    Call CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                    ' Age rounds to the nearest birthday from the years and months CalAge leaves
                    ' in diffyyyy and diffmm: 30 years 7 months gives 31, and 30 years 5 months
                    ' gives 30.
                    If (diffmm >= 6) Then
                        Age = diffyyyy + 1
                    Else
                        Age = diffyyyy
                    End If
                    EntryAge.Text = Age
                    ' Below 18 completed years the shown entry age is the completed years, not the
                    ' rounded Age, so 17 years 8 months shows 17 while Age 18 is still used for
                    ' the table lookup; every rider age check reads this shown value.
                    If diffyyyy < 18 Then
                        EntryAge.Text = diffyyyy
                    End If
                    ' TPrate, read after this lookup, is used as a yearly rate per 1000 of sum
                    ' assured.
                    Call FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                    ' Mode loading takes 2% off yearly, 1% off half yearly and adds 5% on monthly
                    ' ordinary, so a rate of 50 becomes 49, 49.5 or 52.5; quarterly, single and
                    ' other modes keep the table rate.
                    If pmMODE.Text = "Yearly" Then
                        TPrate = TPrate - (TPrate * 2 / 100)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        TPrate = TPrate - (TPrate * 1 / 100)
                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                        TPrate = TPrate + (TPrate * 5 / 100)
                    End If
                    ' The large-sum rebate is subtracted after the mode loading, in rate points:
                    ' single premiums lose 7.5 or 12.5, other modes 1.25 or 2.25, for sums from
                    ' 200000 up to 499999 and from 500000 up.
                    If pmMODE.Text = "Single" Then
                        If Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) < 500000 Then
                            TPrate = TPrate - 7.5
                        ElseIf Val(PMSumAssured.Text) >= 500000 Then
                            TPrate = TPrate - 12.5
                        End If
                    Else
                        If Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) < 500000 Then
                            TPrate = TPrate - (125 / 100)
                        ElseIf Val(PMSumAssured.Text) >= 500000 Then
                            TPrate = TPrate - (225 / 100)
                        End If
                    End If
                    ' The yearly rate is split by the number of instalments: 1 for yearly and
                    ' single, 2 for half yearly, 4 for quarterly and 12 for any other mode text.
                    ' Example: sum 300000 at yearly rate 49 less 1.25 gives 300000 x 47.75 / 1000
                    ' = 14325. Math.Round rounds halves to even, so 12.5 becomes 12.
                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                        txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 1000, 0)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 2000, 0)
                    ElseIf pmMODE.Text <> "Quarterly" Then
                        txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 12000, 0)
                    Else
                        txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 4000, 0)
                    End If

                    ' Accident benefit is offered only on regular premiums; the premium term is
                    ' compared as text against "1".
                    If Not (pmMODE.Text = "Single" Or pmpremiumterm.Text = "1") Then
                        If cbAB.Checked = False Then
                            txtABsa.Text = ""
                            txtABprm.Text = ""
                            cbAB.Checked = False
                        ElseIf Val(EntryAge.Text) <= 17 Then
                            cbAB.Checked = False
                            txtABsa.Text = ""
                            txtABprm.Text = ""
                        ElseIf txtABsa.Text <> "" Then
                            ' A sum that is not a whole multiple of 1000 (50500 leaves 500) sets
                            ' sw6, which skips all later steps and ends in the matching message
                            ' from the exit loops.
                            sw6 = ((Val(txtABsa.Text) Mod 1000) > 0)
                            If sw6 = False Then
                                ' Clamping runs in this order: floor 50000, then the basic sum
                                ' assured, then 5000000. So 60000 against a basic sum of 50000
                                ' ends at 50000, and a basic sum below 50000 pulls the rider below
                                ' its floor.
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
                            ' A ticked rider with no sum sets sw7; every later block tests it, and
                            ' the exit loops end the routine without a total.
                            MsgBox("Accident Benefit SA Blank", MsgBoxStyle.Information, u.strCompany)
                            txtABsa.Focus()
                            sw7 = True
                        End If
                        ' This also runs when the rider was just cleared above; the cleared sum
                        ' reads as 0, so txtABprm ends as 0 rather than blank.
                        If sw6 = False Then
                            If sw7 = False Then
                                If pmpolicyterm.Text <> pmpremiumterm.Text Then
                                    ' Only a 6-year premium term with a 10, 15 or 20 year policy
                                    ' term has a rate; 100000 on 6/15 yearly gives 100000 x 2.05 /
                                    ' 1000 = 205.
                                    If (Val(pmpremiumterm.Text) = 6 And Val(pmpolicyterm.Text) = 10) Then
                                        ABrate = 1.55
                                    ElseIf (Val(pmpremiumterm.Text) = 6 And Val(pmpolicyterm.Text) = 15) Then
                                        ABrate = 2.05
                                    ElseIf (Val(pmpremiumterm.Text) = 6 And Val(pmpolicyterm.Text) = 20) Then
                                        ABrate = 2.4
                                    End If
                                    If pmMODE.Text = "Yearly" Then
                                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 1000
                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 2000
                                    ElseIf pmMODE.Text <> "Quarterly" Then
                                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 12000
                                    Else
                                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 4000
                                    End If
                                    ' The unrounded quotient is written first, then read back with
                                    ' Val and rounded to whole units.
                                    txtABprm.Text = Math.Round(Val(txtABprm.Text))
                                Else
                                    ' When policy and premium terms match, the rate is a flat 1
                                    ' per 1000 per year, split by instalments like the basic
                                    ' premium.
                                    If pmMODE.Text = "Yearly" Then
                                        txtABprm.Text = Val(txtABsa.Text) * 1 / 1000
                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                        txtABprm.Text = Val(txtABsa.Text) * 1 / 2000
                                    ElseIf pmMODE.Text <> "Quarterly" Then
                                        txtABprm.Text = Val(txtABsa.Text) * 1 / 12000
                                    Else
                                        txtABprm.Text = Val(txtABsa.Text) * 1 / 4000
                                    End If
                                    txtABprm.Text = Math.Round(Val(txtABprm.Text))
                                End If
                            End If
                        End If
                    Else
                        txtABsa.Text = ""
                        txtABprm.Text = ""
                        cbAB.Checked = False
                    End If
                End If
                ' From here each nested test lets the second pass through on sw1 while skipping
                ' its own pricing, so that pass reaches only the total; on the first pass any
                ' raised flag falls straight to the exit loops.
                If sw1 = True OrElse sw6 = False Then
                    If sw1 = True OrElse sw7 = False Then
                        If sw1 = False Then
                            If cbTRsa.Checked = False Then
                                txtTRSA.Text = ""
                                txtTRprm.Text = ""
                            ElseIf Not (Val(EntryAge.Text) > 17 And (Val(EntryAge.Text) + Val(pmpolicyterm.Text)) < 61) Then
                                cbTRsa.Checked = False
                                txtTRSA.Text = ""
                                txtTRprm.Text = ""
                            ElseIf txtTRSA.Text <> "" Then
                                ' Same validation as the accident benefit, with floor 100000 and
                                ' cap 2500000; a non-multiple of 1000 sets sw5.
                                sw5 = ((Val(txtTRSA.Text) Mod 1000) > 0)
                                If sw5 = False Then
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
                                MsgBox("Term Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                                txtTRSA.Focus()
                                sw7 = True
                            End If
                        End If
                        If sw1 = True OrElse sw5 = False Then
                            If sw1 = True OrElse sw7 = False Then
                                If sw1 = False Then
                                    ' TRrate, read after each lookup, is per 1000. Equal terms use
                                    ' the regular table with a modal split; a premium term of 1 or
                                    ' 6 uses its own lookup and is charged in full whatever the
                                    ' mode. Any other premium term leaves txtTRprm unchanged.
                                    If Val(pmpolicyterm.Text) = Val(pmpremiumterm.Text) Then
                                        Call FindTermRiderRate(Val(EntryAge.Text), Val(pmpremiumterm.Text), 100)
                                        If pmMODE.Text = "Yearly" Then
                                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 1000
                                        ElseIf pmMODE.Text = "Half Yearly" Then
                                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 2000
                                        ElseIf pmMODE.Text <> "Quarterly" Then
                                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 12000
                                        Else
                                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 4000
                                        End If
                                        txtTRprm.Text = Math.Round(Val(txtTRprm.Text))
                                    ElseIf Val(pmpremiumterm.Text) = 1 Then
                                        Call FindTermRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 1)
                                        txtTRprm.Text = Math.Round(Val(txtTRSA.Text) * TRrate / 1000)
                                    ElseIf Val(pmpremiumterm.Text) = 6 Then
                                        Call FindTermRiderRate178(Val(EntryAge.Text), Val(pmpolicyterm.Text), 6)
                                        txtTRprm.Text = Math.Round(Val(txtTRSA.Text) * TRrate / 1000)
                                    End If
                                    ' Critical illness uses the term rider's age rule and the same
                                    ' validation, with floor 100000 and cap 1000000; a
                                    ' non-multiple of 1000 sets sw4.
                                    If cbCIR.Checked = False Then
                                        txtCIRsa.Text = ""
                                        txtCIRprm.Text = ""
                                    ElseIf Not (Val(EntryAge.Text) > 17 And (Val(EntryAge.Text) + Val(pmpolicyterm.Text)) < 61) Then
                                        cbCIR.Checked = False
                                        txtCIRsa.Text = ""
                                        txtCIRprm.Text = ""
                                    ElseIf txtCIRsa.Text <> "" Then
                                        sw4 = ((Val(txtCIRsa.Text) Mod 1000) > 0)
                                        If sw4 = False Then
                                            If Val(txtCIRsa.Text) < 100000 Then
                                                txtCIRsa.Text = "100000"
                                            End If
                                            If Val(txtCIRsa.Text) > Val(PMSumAssured.Text) Then
                                                txtCIRsa.Text = PMSumAssured.Text
                                            End If
                                            If Val(txtCIRsa.Text) > 1000000 Then
                                                txtCIRsa.Text = "1000000"
                                            End If
                                        End If
                                    Else
                                        MsgBox("Critical Illness Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                                        txtCIRsa.Focus()
                                        sw7 = True
                                    End If
                                End If
                                If sw1 = True OrElse sw4 = False Then
                                    If sw1 = True OrElse sw7 = False Then
                                        If sw1 = False Then
                                            ' CIRate, read after calcirRate178, is per 1000; the
                                            ' third argument is the premium term when the terms
                                            ' differ and otherwise the policy term, which then has
                                            ' the same value.
                                            If Not (Val(pmpolicyterm.Text) = Val(pmpremiumterm.Text)) Then
                                                Call calcirRate178(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                            Else
                                                Call calcirRate178(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpolicyterm.Text))
                                            End If
                                            ' Same mode loading as the basic premium.
                                            If pmMODE.Text = "Yearly" Then
                                                CIRate = CIRate - (CIRate * 2 / 100)
                                            ElseIf pmMODE.Text = "Half Yearly" Then
                                                CIRate = CIRate - (CIRate * 1 / 100)
                                            ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                                                CIRate = CIRate + (CIRate * 5 / 100)
                                            End If
                                            ' The single-premium rebate is in rate points: 0.25
                                            ' for sums from 100000 to 199999, and 0.5 from 200000.
                                            If pmMODE.Text = "Single" Then
                                                If Val(txtCIRsa.Text) > 99999 And Val(txtCIRsa.Text) < 200000 Then
                                                    CIRate = CIRate - (25 / 100)
                                                ElseIf Val(txtCIRsa.Text) > 199999 Then
                                                    CIRate = CIRate - (50 / 100)
                                                End If
                                            End If
                                            ' Split by instalments as for the basic premium, with
                                            ' single counting as one.
                                            If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                                                txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 1000)
                                            ElseIf pmMODE.Text = "Half Yearly" Then
                                                txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 2000)
                                            ElseIf pmMODE.Text <> "Quarterly" Then
                                                txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 12000)
                                            Else
                                                txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 4000)
                                            End If
                                            ' The premium waiver is dropped for a single premium
                                            ' with a premium term of 1 or less; otherwise a minor
                                            ' needs the proposer's age and an adult is priced at
                                            ' once.
                                            If Not (pmMODE.Text <> "Single" Or Val(pmpremiumterm.Text) > 1) Then
                                                cbPWB.Checked = False
                                                txtPWBsa.Text = ""
                                                txtPWBprm.Text = ""
                                            ElseIf Val(EntryAge.Text) < 18 Then
                                                If cbPWB.Checked = True Then
                                                    ' A numeric reply sets sw2, which skips the total
                                                    ' and sends control to the proposer pricing at the
                                                    ' end; a blank or cancelled reply fails IsNumeric,
                                                    ' shows the message and sets sw7 to stop.
                                                    numage = InputBox("Please enter proposer's age.")
                                                    numpproposerage = 0
                                                    sw2 = IsNumeric(numage)
                                                    If sw2 = False Then
                                                        MsgBox("Enter valid proposer's age.", MsgBoxStyle.Information, u.strCompany)
                                                        sw7 = True
                                                    End If
                                                Else
                                                    txtPWBsa.Text = ""
                                                    txtPWBprm.Text = ""
                                                End If
                                            ElseIf cbPWB.Checked = True Then
                                                Call calPWB178CIR(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                                ' The waiver covers the basic, accident benefit and
                                                ' term rider premiums, not critical illness.
                                                ' PWBrates178 is a percentage: 14325 + 205 + 0 =
                                                ' 14530 at 2 gives 290.6, rounded to 291.
                                                txtPWBsa.Text = Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text) + Val(txtTRprm.Text)
                                                txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * PWBrates178 / 100)
                                            Else
                                                txtPWBsa.Text = ""
                                                txtPWBprm.Text = ""
                                            End If
                                        End If
                                        ' Reached on the first pass when nothing failed, or on the
                                        ' second pass after proposer pricing; sw1 is reset so the
                                        ' outer loop ends.
                                        If sw1 = True OrElse sw2 = False Then
                                            If sw1 = True OrElse sw7 = False Then
                                                sw1 = False
                                                ' The total is the sum of the five premium boxes,
                                                ' with blank boxes counting as 0.
                                                txtTotalModalPremium.Text = Val(txtCIRprm.Text) + Val(txtABprm.Text) + Val(txtTRprm.Text) + Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text)
                                                ' POLICY_MASTER receives the total before the sign
                                                ' check below.
                                                POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
                                                ' A negative result arises when a rebate exceeds the
                                                ' rate, as with a table rate under 1.25 on a sum of
                                                ' 200000.
                                                If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                                                    MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                                                    txtTotalModalPremium.Text = ""
                                                    txtBasicSAModalPremium.Text = ""
                                                End If
                                                ' sw3 tells the exit loops that the calculation
                                                ' finished.
                                                sw3 = True
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                sw3 = True
            End If
            ' The exit loops test sw2, then sw4, sw5 and sw6 in turn; the first flag found set
            ' skips its inner loops, and its message below shows. The flag is then cleared and the
            ' loop repeats until the innermost loop leaves the sub. A numeric proposer age (sw2)
            ' bypasses all of this.
            If sw2 = False Then
                Do
                    If sw4 = False Then
                        Do
                            If sw5 = False Then
                                Do
                                    If sw6 = False Then
                                        Do
                                            ' The innermost loop always leaves the sub: at once if
                                            ' an error was reported (sw7) or the calculation did
                                            ' not finish (sw3), and otherwise on its second turn
                                            ' after sw7 is set.
                                            If sw7 = True OrElse sw3 = False Then
                                                sw7 = False
                                                Exit Sub
                                            End If
                                            sw7 = True
                                        Loop While sw7
                                    End If
                                    ' Reached only when sw6 was set; setting sw7 loops back, where
                                    ' the now clear flags lead to the exit.
                                    sw6 = False
                                    MsgBox("Accident Benefit SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                                    txtABsa.Focus()
                                    sw7 = True
                                Loop While sw7
                            End If
                            ' Same pattern for the term rider flag sw5.
                            sw5 = False
                            MsgBox("Term Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                            txtTRSA.Focus()
                            sw7 = True
                        Loop While sw7
                    End If
                    ' Same pattern for the critical illness flag sw4.
                    sw4 = False
                    MsgBox("Critical Illness Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                    txtCIRsa.Focus()
                    sw7 = True
                Loop While sw7
            End If
            ' Reached only when sw2 held a numeric proposer age; CInt rounds a fractional reply to
            ' the nearest integer, with halves going to even.
            sw2 = False
            numpproposerage = CInt(numage)
            ' The proposer must be 18 to 55; outside that range the waiver boxes keep what they
            ' held, and the second pass still recomputes the total.
            If numpproposerage > 17 And numpproposerage < 56 Then
                ' For a minor the waiver covers only the basic premium. Its rate comes from
                ' CalPWB178, gets 2% off yearly and 1% off half yearly, and is applied as a
                ' percentage.
                txtPWBsa.Text = txtBasicSAModalPremium.Text
                Call CalPWB178(numpproposerage, Math.Round(Val(pmpremiumterm.Text)))
                If pmMODE.Text = "Yearly" Then
                    PWBrates178 = PWBrates178 - (PWBrates178 * 0.02)
                ElseIf pmMODE.Text = "Half Yearly" Then
                    PWBrates178 = PWBrates178 - (PWBrates178 * 0.01)
                End If
                txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * PWBrates178 / 100)
            End If
            ' sw1 sends control round once more, through the skipped pricing blocks, to recompute
            ' the total with the new waiver premium and then exit.
            sw1 = True
        Loop While sw1
    End Sub
End Class
