' Calculates a policy premium when the calculate button is clicked. It checks the mode, sum
' assured, term and date fields and derives an entry age. A fixed list of tabular plan codes is
' then priced inline, and other plan codes are handed to their own calculation routines. For
' tabular plans the basic premium comes from a per-1000 rate filled in by FindTabularPrm and
' adjusted for mode and sum assured. Each optional rider (accident benefit, term rider, critical
' illness rider, PWB) is clamped, priced from its own rate lookup and spread over the payment mode
' before all parts are summed into the form and POLICY_MASTER. Failures are recorded in local
' Boolean flags instead of being reported at once: posprm blocks later steps and the dispatch, and
' the loop at the end turns set flags into messages.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every input is read from a text box and every result written back as text. Val reads the
    ''' leading number of a field and gives 0 for blank text, so an empty rider field prices as 0
    ''' rather than failing.
    ''' </summary>
    Private Sub btncAL_Click(sender As Object, e As EventArgs) Handles btncAL.Click
        ' mode103Blank, mode050Blank, mode041Blank and mode002Blank are set when plan 103, 50, 41
        ' or 2 is reached with an empty mode. Each one stops the plans after it in the dispatch
        ' and is reported as "Please select Mode" by the closing loop.
        Dim mode103Blank As Boolean = False
        Dim mode050Blank As Boolean = False
        ' posprm is the general stop flag. The single-premium, multiple-of-5000, minimum-SA and
        ' blank-rider-SA checks set it, which keeps the later rider steps and the plan dispatch
        ' from running. The closing loop also sets it to keep its Do loops cycling and clears it
        ' just before leaving.
        Dim posprm As Boolean
        Dim mode041Blank As Boolean = False
        Dim mode002Blank As Boolean = False
        ' cir, termrid and b record a critical illness rider, term rider or accident benefit SA
        ' that is not a whole multiple of 1000. Each one skips the steps after its rider and
        ' selects a matching message in the closing loop.
        Dim cir As Boolean = False
        Dim termrid As Boolean = False
        Dim b As Boolean = False
        ' sixtymuch records a policy term that differs from the premium term on a plan that needs
        ' them equal; it skips all pricing and is reported as a term mismatch.
        Dim sixtymuch As Boolean = False
        ' term and sa record an invalid policy term or sum assured from the first checks. When
        ' either is set, the date checks and all pricing are skipped, and only the closing loop
        ' reports it.
        Dim term As Boolean = False
        Dim sa As Boolean = False

        posprm = False

        ' The mode must be chosen before anything else. With it blank, only "Mode Blank" is shown,
        ' every flag stays False, and the closing loop leaves without a second message.
        If pmMODE.Text <> "" Then
            If pmPLANCODE.Text <> "165" Then
                ' Plan 165 skips the sum assured check, so sa stays False for it whatever the
                ' field holds. The plan code is compared as exact text here, so "0165" is still
                ' checked.
                sa = Not IsNumeric(PMSumAssured.Text) Or PMSumAssured.Text = ""
            End If
            If sa = False Then
                ' Plan 102 is exempt from the policy term check by exact text, in the same way
                ' that 165 is exempt from the sum assured check.
                If pmPLANCODE.Text <> "102" Then
                    term = Not IsNumeric(pmpolicyterm.Text) Or pmpolicyterm.Text = ""
                End If
                If term = False Then
                    ' The six date parts are checked in order: birth day, month and year, then
                    ' commencement day, month and year. Only the first failing part is reported
                    ' and focused; control then falls through to the closing loop, which exits
                    ' silently because no flag is set. IsNumeric checks only the form of the text,
                    ' so a day of 45 passes here.
                    If Not IsNumeric(pmdobdd.Text) Or pmdobdd.Text = "" Then
                        MsgBox("Day of Birth invalid", MsgBoxStyle.Information, u.strCompany)
                        pmdobdd.Focus()
                    Else
                        If Not IsNumeric(pmdobmm.Text) Or pmdobmm.Text = "" Then
                            MsgBox("Month of Birth invalid", MsgBoxStyle.Information, u.strCompany)
                            pmdobmm.Focus()
                        Else
                            If Not IsNumeric(pmdobyyyy.Text) Or pmdobyyyy.Text = "" Then
                                MsgBox("Year of Birth invalid", MsgBoxStyle.Information, u.strCompany)
                                pmdobyyyy.Focus()
                            Else
                                If Not IsNumeric(pmdocdd.Text) Or pmdocdd.Text = "" Then
                                    MsgBox("Day of commencement invalid", MsgBoxStyle.Information, u.strCompany)
                                    pmdocdd.Focus()
                                Else
                                    If Not IsNumeric(pmdocmm.Text) Or pmdocmm.Text = "" Then
                                        MsgBox("Month of commencement invalid", MsgBoxStyle.Information, u.strCompany)
                                        pmdocmm.Focus()
                                    Else
                                        If Not IsNumeric(pmdocyyyy.Text) Or pmdocyyyy.Text = "" Then
                                            MsgBox("Year of commencement invalid", MsgBoxStyle.Information, u.strCompany)
                                            pmdocyyyy.Focus()
                                        Else
                                            ' A blank plan code is caught only after the dates
                                            ' pass, so a form with several gaps reports them one
                                            ' click at a time.
                                            If pmPLANCODE.Text <> "" Then
                                                ' With the PWB box unticked, its SA is cleared
                                                ' before any plan is priced.
                                                If cbPWB.Checked = False Then
                                                    txtPWBsa.Text = ""
                                                End If
                                                ' These four controls are hidden at the start of
                                                ' every calculation; nothing in this handler makes
                                                ' them visible again.
                                                lblST.Visible = False
                                                lblTotal.Visible = False
                                                txtST.Visible = False
                                                txtTotal.Visible = False
                                                ' CalAge gets the commencement date first and the
                                                ' birth date second. The lines below read diffyyyy
                                                ' and diffmm after the call, using diffyyyy as
                                                ' completed years and diffmm as the months beyond
                                                ' them.
                                                CalAge(pmdocdd.Text, pmdocmm.Text, pmdocyyyy.Text, pmdobdd.Text, pmdobmm.Text, pmdobyyyy.Text)
                                                ' From 18 upward the age is taken to the nearest
                                                ' birthday: 30 years 6 months becomes 31, and 30
                                                ' years 5 months stays 30. Below 18 the completed
                                                ' years are used unrounded, so 17 years 8 months
                                                ' stays 17. EntryAge shows the value, and Age
                                                ' carries it into FindTabularPrm.
                                                If diffyyyy >= 18 Then
                                                    If diffmm >= 6 Then
                                                        Age = diffyyyy + 1
                                                    Else
                                                        Age = diffyyyy
                                                    End If
                                                    EntryAge.Text = Age
                                                Else
                                                    EntryAge.Text = diffyyyy

                                                    ' Age is reread from the text just written; rounding
                                                    ' a whole number of years leaves it unchanged.
                                                    Age = Math.Round(Val(EntryAge.Text))
                                                End If
                                                ' For plan 5 the policy term is overwritten with the
                                                ' premium term before the term comparison and rate
                                                ' lookups. Val drops leading zeros, so a premium
                                                ' term of "015" becomes a policy term of "15".
                                                If Val(pmPLANCODE.Text) = 5 Then
                                                    pmpolicyterm.Text = Val(pmpremiumterm.Text)
                                                End If
                                                ' Accident benefit is switched off for plan 14 below
                                                ' age 18, before the AB SA default below is applied.
                                                If pmPLANCODE.Text = "14" Or pmPLANCODE.Text = "014" Then
                                                    If Val(EntryAge.Text) < 18 Then
                                                        cbAB.Checked = False
                                                    End If
                                                End If
                                                ' Tabular plans are matched by numeric value, so
                                                ' "005" and "5" both qualify. Codes outside this
                                                ' list skip the whole inline pricing and go straight
                                                ' to the dispatch at the bottom, which handles none
                                                ' of the codes listed here.
                                                If Val(pmPLANCODE.Text) = 5 Or Val(pmPLANCODE.Text) = 14 Or Val(pmPLANCODE.Text) = 75 Or Val(pmPLANCODE.Text) = 90 Or Val(pmPLANCODE.Text) = 93 Or Val(pmPLANCODE.Text) = 88 Or Val(pmPLANCODE.Text) = 133 Or Val(pmPLANCODE.Text) = 91 Or Val(pmPLANCODE.Text) = 106 Or Val(pmPLANCODE.Text) = 107 Or Val(pmPLANCODE.Text) = 108 Then
                                                    If cbAB.Checked = True Then
                                                        ' While the AB box is ticked, the AB SA is reset to
                                                        ' the basic sum assured on every click, capped at
                                                        ' 5,000,000. An AB SA typed by the user is therefore
                                                        ' replaced before it is checked further down.
                                                        txtABsa.Text = PMSumAssured.Text
                                                        If Val(txtABsa.Text) > 5000000 Then
                                                            txtABsa.Text = "5000000"
                                                        End If
                                                    End If
                                                    ' Tabular plans cannot be single premium. posprm
                                                    ' stops rider pricing and the dispatch, and no flag
                                                    ' is set, so the closing loop adds no message of its
                                                    ' own.
                                                    If pmMODE.Text = "Single" Then
                                                        MsgBox("Single Premium not available")
                                                        pmMODE.Focus()
                                                        posprm = True
                                                    Else
                                                        ' Val gives a Double and Mod works on it, so 52,500
                                                        ' leaves 2,500 and is rejected while 55,000 leaves
                                                        ' 0. An empty field gives 0, passes this check and
                                                        ' then fails the minimum.
                                                        If Val(PMSumAssured.Text) Mod 5000 > 0 Then
                                                            MsgBox("Sum Assured not multiple of 5000.", MsgBoxStyle.Information, u.strCompany)
                                                            posprm = True
                                                        Else
                                                            ' The 50,000 minimum is tested after the
                                                            ' multiple-of-5000 rule, so 45,000 passes that rule
                                                            ' and is rejected here.
                                                            If Val(PMSumAssured.Text) >= 50000 Then
                                                                ' Plans 106, 107 and 108 may have different policy
                                                                ' and premium terms. For the other plans the two
                                                                ' fields are compared as text, so "15" and "015"
                                                                ' count as a mismatch.
                                                                If Not (pmPLANCODE.Text = "106" Or pmPLANCODE.Text = "107" Or pmPLANCODE.Text = "108") Then
                                                                    sixtymuch = pmpolicyterm.Text <> pmpremiumterm.Text
                                                                End If
                                                                If sixtymuch = False Then
                                                                    ' FindTabularPrm is called with the plan code, the
                                                                    ' rounded age and both terms. The lines below take
                                                                    ' TPrate as set by it, as an annual rate per 1000 of
                                                                    ' sum assured.
                                                                    FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                                                    ' The annual rate is loaded by mode: yearly gets 3%
                                                                    ' off, half yearly 1.5% off, and "Monthly -
                                                                    ' Ordinary" 5% extra. Quarterly and any other
                                                                    ' monthly mode keep the looked-up rate. A rate of 50
                                                                    ' becomes 48.5 yearly, 49.25 half yearly and 52.5
                                                                    ' monthly ordinary.
                                                                    If pmMODE.Text = "Yearly" Then
                                                                        TPrate = TPrate - TPrate * 3 / 100
                                                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                                                        TPrate = TPrate - TPrate * 1.5 / 100
                                                                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                                                                        TPrate = TPrate + TPrate * 5 / 100
                                                                    End If
                                                                    ' For plan 91 the basic SA is cut to 1,000,000 after
                                                                    ' the multiple and minimum checks and after the AB
                                                                    ' default above. The premium below and the rider
                                                                    ' limits use the reduced figure.
                                                                    If Val(pmPLANCODE.Text) = 91 Then
                                                                        If Val(PMSumAssured.Text) > 1000000 Then
                                                                            PMSumAssured.Text = "1000000"
                                                                        End If
                                                                    End If
                                                                    ' A large-sum rebate is taken after the mode
                                                                    ' loading, in rate points per 1000: 55,000 to
                                                                    ' 100,000 loses 1, 105,000 and above loses 2, and
                                                                    ' 50,000 loses nothing. Because the SA is a multiple
                                                                    ' of 5000, no value falls between the two bands. For
                                                                    ' example, rate 50, half yearly, SA 200,000 gives
                                                                    ' 49.25 after loading and 47.25 after the rebate.
                                                                    If (Val(PMSumAssured.Text) >= 55000 And Val(PMSumAssured.Text) <= 100000) Then
                                                                        TPrate = TPrate - 1
                                                                    ElseIf Val(PMSumAssured.Text) >= 105000 Then
                                                                        TPrate = TPrate - 2
                                                                    End If
                                                                    ' The annual rate is divided by 1000 times the
                                                                    ' number of instalments: yearly by 1000, half yearly
                                                                    ' by 2000, quarterly by 4000, and any mode not
                                                                    ' starting with "S" by 12000 as monthly. A mode
                                                                    ' starting with "S" is divided by 1000 as one
                                                                    ' payment. Continuing the example, 200,000 × 47.25 /
                                                                    ' 2000 = 4,725. Math.Round with 0 digits rounds
                                                                    ' exact halves to the even number. The basic premium
                                                                    ' is kept in txtBasicSAModalPremium because the
                                                                    ' total is rebuilt from it later.
                                                                    If pmMODE.Text = "Yearly" Then
                                                                        txtTotalModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 1000, 0)
                                                                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                                                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                                                        txtTotalModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 2000, 0)
                                                                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                                                                    ElseIf pmMODE.Text = "Quarterly" Then
                                                                        txtTotalModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 4000, 0)
                                                                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                                                                    ElseIf Mid(pmMODE.Text, 1, 1) <> "S" Then
                                                                        txtTotalModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 12000, 0)
                                                                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                                                                    Else
                                                                        txtTotalModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 1000, 0)
                                                                        txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                                                                    End If

                                                                    ' Blanking the total here, and in the later rider
                                                                    ' steps, only resets the running figure. For plans
                                                                    ' other than 5 the final total is recomputed from
                                                                    ' the basic and rider fields, so these blanks do not
                                                                    ' remain after a full pass.
                                                                    If cbAB.Checked = False Then

                                                                        txtABsa.Text = ""
                                                                        txtABprm.Text = ""
                                                                        txtTotalModalPremium.Text = ""

                                                                    Else

                                                                        ' Accident benefit is not given up to age 17. The
                                                                        ' box is unticked and the AB fields blanked, but
                                                                        ' pricing continues and the AB premium comes out as
                                                                        ' 0 from the empty SA.
                                                                        If Val(EntryAge.Text) <= 17 Then
                                                                            cbAB.Checked = False
                                                                            txtABsa.Text = ""
                                                                            txtABprm.Text = ""

                                                                        Else
                                                                            If txtABsa.Text <> "" Then

                                                                                ' b flags an AB SA that is not a whole multiple of
                                                                                ' 1000. A valid one is clamped in order: at least
                                                                                ' 25,000, then at most the basic SA, then at most
                                                                                ' 5,000,000. For example, 20,000 with a basic SA of
                                                                                ' 200,000 becomes 25,000, and 300,000 with a basic
                                                                                ' SA of 200,000 becomes 200,000.
                                                                                b = Val(txtABsa.Text) Mod 1000 > 0

                                                                                If b = False Then
                                                                                    If Val(txtABsa.Text) < 25000 Then
                                                                                        txtABsa.Text = "25000"
                                                                                    End If
                                                                                    If Val(txtABsa.Text) > Val(PMSumAssured.Text) Then
                                                                                        txtABsa.Text = PMSumAssured.Text
                                                                                    End If
                                                                                    If Val(txtABsa.Text) > 5000000 Then
                                                                                        txtABsa.Text = "5000000"
                                                                                    End If
                                                                                End If
                                                                            Else
                                                                                ' A ticked AB box with a blank SA blocks pricing
                                                                                ' through posprm. The Else branch further down then
                                                                                ' only rounds the running total and copies it to
                                                                                ' POLICY_MASTER.
                                                                                MsgBox("Accident Benefit SA Blank", MsgBoxStyle.Information, u.strCompany)
                                                                                txtABsa.Focus()

                                                                                posprm = True
                                                                            End If
                                                                        End If

                                                                    End If

                                                                    ' A non-multiple AB SA skips everything up to the
                                                                    ' dispatch; its message comes from the closing loop.
                                                                    If b = False Then

                                                                        If posprm = False Then

                                                                            If Val(pmPLANCODE.Text) = 91 Then
                                                                                txtABprm.Text = ""
                                                                            End If

                                                                            ' The annual accident benefit premium is 1 per 1000
                                                                            ' of AB SA, so 200,000 gives 200. Plan 91 then has
                                                                            ' AB forced on at the full basic SA with no separate
                                                                            ' AB premium, and its term, critical illness and PWB
                                                                            ' riders are cleared.
                                                                            txtABprm.Text = Math.Round(Val(txtABsa.Text) / 1000)
                                                                            If Val(pmPLANCODE.Text) = 91 Then
                                                                                txtABprm.Text = ""
                                                                                txtABsa.Text = PMSumAssured.Text
                                                                                cbAB.Checked = True
                                                                                cbCIR.Checked = False
                                                                                cbTRsa.Checked = False
                                                                                cbPWB.Checked = False
                                                                                txtCIRsa.Text = ""
                                                                                txtTRSA.Text = ""
                                                                                txtPWBsa.Text = ""
                                                                                txtCIRprm.Text = ""
                                                                                txtTRprm.Text = ""
                                                                                txtPWBprm.Text = ""
                                                                            End If

                                                                            ' Each rider's annual premium is spread the same
                                                                            ' way: the unrounded share is added to the running
                                                                            ' total, while the rider's own field shows the
                                                                            ' rounded share. Yearly keeps the whole amount, half
                                                                            ' yearly divides by 2, quarterly by 4, and every
                                                                            ' other mode by 12. With 200 a year, quarterly adds
                                                                            ' 50, while monthly adds 16.67 to the total and
                                                                            ' shows 17.
                                                                            If pmMODE.Text = "Yearly" Then

                                                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtABprm.Text)

                                                                            ElseIf pmMODE.Text = "Half Yearly" Then

                                                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtABprm.Text) / 2)
                                                                                txtABprm.Text = Math.Round(Val(txtABprm.Text) / 2)

                                                                            ElseIf pmMODE.Text <> "Quarterly" Then

                                                                                ' Single premium was refused earlier for these
                                                                                ' plans, so this branch in practice serves the
                                                                                ' monthly modes.
                                                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtABprm.Text) / 12)
                                                                                txtABprm.Text = Math.Round(Val(txtABprm.Text) / 12)
                                                                            Else
                                                                                txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtABprm.Text) / 4)
                                                                                txtABprm.Text = Math.Round(Val(txtABprm.Text) / 4)

                                                                            End If

                                                                            ' Plan 5 stops here. It gets no term, critical
                                                                            ' illness or PWB rider, its total stays the running
                                                                            ' figure built above without the final rounding, and
                                                                            ' it is not copied to POLICY_MASTER.
                                                                            If Val(pmPLANCODE.Text) <> 5 Then

                                                                                If cbTRsa.Checked = False Then
                                                                                    txtTRSA.Text = ""
                                                                                    txtTRprm.Text = ""
                                                                                    txtTotalModalPremium.Text = ""
                                                                                Else
                                                                                    ' The term rider needs an entry age above 17, age
                                                                                    ' plus policy term of at most 60, and a policy term
                                                                                    ' of at least 10. Age 35 with term 25 reaches 60 and
                                                                                    ' qualifies; term 26 reaches 61, and the rider is
                                                                                    ' dropped without a message.
                                                                                    If Not (Val(EntryAge.Text) > 17 And Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61 And Val(pmpolicyterm.Text) > 9) Then
                                                                                        cbTRsa.Checked = False
                                                                                        txtTRSA.Text = ""
                                                                                        txtTRprm.Text = ""
                                                                                        txtTotalModalPremium.Text = ""
                                                                                    Else

                                                                                        If txtTRSA.Text <> "" Then

                                                                                            ' The term rider SA follows the AB pattern with its
                                                                                            ' own limits: a multiple of 1000, raised to at least
                                                                                            ' 100,000, then cut to the basic SA and to
                                                                                            ' 2,500,000. With a basic SA of 60,000, a rider SA
                                                                                            ' of 50,000 is raised to 100,000 and then brought
                                                                                            ' back down to 60,000.
                                                                                            termrid = Val(txtTRSA.Text) Mod 1000 > 0

                                                                                            If termrid = False Then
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
                                                                                            ' A ticked term rider with no SA stops pricing at
                                                                                            ' this point; no rounding or copy to POLICY_MASTER
                                                                                            ' happens on this path.
                                                                                            MsgBox("Term Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                                                                                            txtTRSA.Focus()
                                                                                            txtTotalModalPremium.Text = ""
                                                                                            posprm = True
                                                                                        End If

                                                                                    End If

                                                                                End If

                                                                                If termrid = False Then
                                                                                    If posprm = False Then
                                                                                        ' These plans never carry a term rider. It is
                                                                                        ' unticked and cleared, and the lookup below then
                                                                                        ' prices the empty SA at 0.
                                                                                        If Val(pmPLANCODE.Text) = 91 Or Val(pmPLANCODE.Text) = 106 Or Val(pmPLANCODE.Text) = 107 Or _
                                                                                          Val(pmPLANCODE.Text) = 108 Or Val(pmPLANCODE.Text) = 88 Or Val(pmPLANCODE.Text) = 133 Then
                                                                                            cbTRsa.Checked = False

                                                                                            txtTRSA.Text = ""
                                                                                            txtTRprm.Text = ""

                                                                                        End If

                                                                                        ' FindTermRiderRate takes entry age, policy term and
                                                                                        ' the constant 100. TRrate is read right after as a
                                                                                        ' rate per 1000 of rider SA, so 500,000 at a rate of
                                                                                        ' 1.2 gives 600 a year before the mode spread.
                                                                                        FindTermRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)

                                                                                        txtTRprm.Text = Math.Round(Val(txtTRSA.Text) * TRrate / 1000)

                                                                                        ' The age-plus-term limit is applied again after
                                                                                        ' pricing. A rider that reaches here past 60 is
                                                                                        ' cleared and adds 0 in the spread below.
                                                                                        If Val(EntryAge.Text) + Val(pmpolicyterm.Text) > 60 Then
                                                                                            cbTRsa.Checked = False
                                                                                            txtTRSA.Text = ""
                                                                                            txtTRprm.Text = ""
                                                                                        End If
                                                                                        If pmMODE.Text = "Yearly" Then
                                                                                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtTRprm.Text)
                                                                                        ElseIf pmMODE.Text = "Half Yearly" Then
                                                                                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtTRprm.Text) / 2)
                                                                                            txtTRprm.Text = Math.Round(Val(txtTRprm.Text) / 2)
                                                                                        ElseIf pmMODE.Text <> "Quarterly" Then
                                                                                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtTRprm.Text) / 12)
                                                                                            txtTRprm.Text = Math.Round(Val(txtTRprm.Text) / 12)
                                                                                        Else
                                                                                            txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtTRprm.Text) / 4)
                                                                                            txtTRprm.Text = Math.Round(Val(txtTRprm.Text) / 4)
                                                                                        End If

                                                                                        ' The critical illness rider follows the term rider
                                                                                        ' pattern with the same age and term limits. Its SA
                                                                                        ' must be a multiple of 1000; it is raised to at
                                                                                        ' least 50,000, then cut to the basic SA and to
                                                                                        ' 500,000.
                                                                                        If cbCIR.Checked = False Then
                                                                                            txtCIRsa.Text = ""
                                                                                            txtCIRprm.Text = ""
                                                                                            txtTotalModalPremium.Text = ""
                                                                                        Else
                                                                                            If Not (Val(EntryAge.Text) > 17 And Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61 And Val(pmpolicyterm.Text) > 9) Then
                                                                                                cbCIR.Checked = False
                                                                                                txtCIRsa.Text = ""
                                                                                                txtCIRprm.Text = ""
                                                                                                txtTotalModalPremium.Text = ""
                                                                                            Else
                                                                                                If txtCIRsa.Text <> "" Then

                                                                                                    cir = Val(txtCIRsa.Text) Mod 1000 > 0
                                                                                                    If cir = False Then
                                                                                                        If Val(txtCIRsa.Text) < 50000 Then
                                                                                                            txtCIRsa.Text = "50000"
                                                                                                            txtTotalModalPremium.Text = ""
                                                                                                        End If

                                                                                                        If Val(txtCIRsa.Text) > Val(PMSumAssured.Text) Then
                                                                                                            txtCIRsa.Text = PMSumAssured.Text
                                                                                                        End If
                                                                                                        If Val(txtCIRsa.Text) > 500000 Then
                                                                                                            txtCIRsa.Text = "500000"
                                                                                                        End If

                                                                                                    End If
                                                                                                Else
                                                                                                    MsgBox("Critical Illness Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                                                                                                    txtCIRsa.Focus()
                                                                                                    txtTotalModalPremium.Text = ""
                                                                                                    posprm = True
                                                                                                End If
                                                                                            End If

                                                                                        End If

                                                                                        If cir = False Then
                                                                                            If posprm = False Then

                                                                                                ' FindCIRiderRate fills CIRate, again per 1000 of
                                                                                                ' SA. Its mode loading differs from the basic
                                                                                                ' premium: yearly 2% off, half yearly 1% off, and
                                                                                                ' "Monthly - Ordinary" 5% extra. A rate of 4 becomes
                                                                                                ' 3.92 yearly, so 100,000 of cover costs 392 a year.
                                                                                                FindCIRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)

                                                                                                If pmMODE.Text = "Yearly" Then
                                                                                                    CIRate = CIRate - CIRate * 2 / 100
                                                                                                ElseIf pmMODE.Text = "Half Yearly" Then
                                                                                                    CIRate = CIRate - CIRate * 1 / 100
                                                                                                ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                                                                                                    CIRate = CIRate + CIRate * 5 / 100
                                                                                                End If

                                                                                                ' In "Single" mode the CI rate is also reduced after
                                                                                                ' the mode loading: by 0.25 for an SA from 100,000
                                                                                                ' to 199,999, and by 0.5 from 200,000 up.
                                                                                                If pmMODE.Text = "Single" Then
                                                                                                    If Val(txtCIRsa.Text) > 99999 And Val(txtCIRsa.Text) < 200000 Then
                                                                                                        CIRate = CIRate - 0.25
                                                                                                    ElseIf Val(txtCIRsa.Text) > 199999 Then
                                                                                                        CIRate = CIRate - 0.5
                                                                                                    End If
                                                                                                End If

                                                                                                txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 1000)
                                                                                                ' Plans 91, 106, 107 and 108 do not carry the
                                                                                                ' critical illness rider, and any policy whose age
                                                                                                ' plus term exceeds 60 loses it too. Both clears
                                                                                                ' happen after pricing, so the spread below adds 0
                                                                                                ' for them.
                                                                                                If Val(pmPLANCODE.Text) = 91 Or Val(pmPLANCODE.Text) = 106 Or Val(pmPLANCODE.Text) = 107 Or _
                                                                                                  Val(pmPLANCODE.Text) = 108 Then
                                                                                                    cbCIR.Checked = False

                                                                                                    txtCIRsa.Text = ""
                                                                                                    txtCIRprm.Text = ""

                                                                                                End If
                                                                                                If Val(pmpolicyterm.Text) + Val(EntryAge.Text) > 60 Then
                                                                                                    cbCIR.Checked = False

                                                                                                    txtCIRsa.Text = ""
                                                                                                    txtCIRprm.Text = ""

                                                                                                End If
                                                                                                If pmMODE.Text = "Yearly" Then
                                                                                                    txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + Val(txtCIRprm.Text)
                                                                                                ElseIf pmMODE.Text = "Half Yearly" Then
                                                                                                    txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtCIRprm.Text) / 2)
                                                                                                    txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 2)
                                                                                                ElseIf pmMODE.Text <> "Quarterly" Then
                                                                                                    txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtCIRprm.Text) / 12)
                                                                                                    txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 12)
                                                                                                Else
                                                                                                    txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text) + (Val(txtCIRprm.Text) / 4)
                                                                                                    txtCIRprm.Text = Math.Round(Val(txtCIRprm.Text) / 4)
                                                                                                End If

                                                                                                ' The PWB SA is the sum of the modal basic, AB and
                                                                                                ' term rider premiums, already spread over the mode;
                                                                                                ' it excludes the CI premium. The PWB premium is
                                                                                                ' PWBRate, read after FINDPWBriderRate, as a
                                                                                                ' percentage of that SA rather than per 1000. With
                                                                                                ' 4,725 + 100 + 250 = 5,075 and a rate of 5, the
                                                                                                ' premium is 253.75, shown as 254. No further mode
                                                                                                ' spread is applied to it.
                                                                                                If cbPWB.Checked = False Then
                                                                                                    txtPWBsa.Text = ""
                                                                                                    txtPWBprm.Text = ""
                                                                                                Else
                                                                                                    txtPWBsa.Text = Math.Round(Val(txtTRprm.Text) + Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text))
                                                                                                    FINDPWBriderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)
                                                                                                    If cbPWB.Checked = True Then
                                                                                                        txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * PWBRate / 100)
                                                                                                    End If
                                                                                                End If

                                                                                                ' PWB is kept only alongside the critical illness
                                                                                                ' rider. Whenever the CI box ends up unticked,
                                                                                                ' including when a rule above unticked it, PWB is
                                                                                                ' dropped.
                                                                                                If cbCIR.Checked = False Then
                                                                                                    cbPWB.Checked = False
                                                                                                    txtPWBsa.Text = ""
                                                                                                    txtPWBprm.Text = ""
                                                                                                End If
                                                                                                If Val(pmPLANCODE.Text) = 91 Then
                                                                                                    cbPWB.Checked = False
                                                                                                    txtPWBsa.Text = ""
                                                                                                    txtPWBprm.Text = ""
                                                                                                End If
                                                                                                ' Plans 88 and 133 lose the term rider and PWB here
                                                                                                ' by exact text, after their premiums were computed.
                                                                                                ' The final sum reads the cleared fields, so those
                                                                                                ' riders add nothing. "088" is matched, but "0133"
                                                                                                ' is not.
                                                                                                If pmPLANCODE.Text = "88" Or pmPLANCODE.Text = "133" Or pmPLANCODE.Text = "088" Then
                                                                                                    cbTRsa.Checked = False
                                                                                                    txtTRSA.Text = ""
                                                                                                    txtTRprm.Text = ""
                                                                                                    cbPWB.Checked = False
                                                                                                    txtPWBsa.Text = ""
                                                                                                    txtPWBprm.Text = ""
                                                                                                End If
                                                                                                If pmPLANCODE.Text = "89" Or pmPLANCODE.Text = "089" Then
                                                                                                    cbCIR.Checked = False
                                                                                                    cbTRsa.Checked = False
                                                                                                    cbCIR.Checked = False
                                                                                                    cbPWB.Checked = False
                                                                                                    txtTRSA.Text = ""
                                                                                                    txtTRprm.Text = ""
                                                                                                    txtCIRsa.Text = ""
                                                                                                    txtCIRprm.Text = ""
                                                                                                    txtPWBsa.Text = ""
                                                                                                    txtPWBprm.Text = ""
                                                                                                End If
                                                                                                ' The final total is rebuilt from the five component
                                                                                                ' fields rather than the running total, so earlier
                                                                                                ' blanking and unrounded shares do not carry
                                                                                                ' through. For example, half-yearly parts 4,725 +
                                                                                                ' 100 + 250 + 196 + 254 give 5,525. The result is
                                                                                                ' also written into POLICY_MASTER's total field.
                                                                                                txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtABprm.Text) + Val(txtCIRprm.Text) + _
                                                                                                  Val(txtTRprm.Text) + Val(txtPWBprm.Text))
                                                                                                POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
                                                                                                ' The 1- or 2-point rebates can take a small rate
                                                                                                ' below zero. A negative basic premium or total is
                                                                                                ' reported and both fields are cleared, but
                                                                                                ' POLICY_MASTER keeps the value already copied to
                                                                                                ' it.
                                                                                                If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                                                                                                    MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                                                                                                    txtTotalModalPremium.Text = ""
                                                                                                    txtBasicSAModalPremium.Text = ""
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            Else
                                                                                ' This branch is reached when a blank AB SA set
                                                                                ' posprm. The running total is rounded and copied to
                                                                                ' POLICY_MASTER, and posprm stays set, so the
                                                                                ' dispatch below is skipped.
                                                                                txtTotalModalPremium.Text = Math.Round(Val(txtTotalModalPremium.Text))
                                                                                POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
                                                                                posprm = True
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            Else
                                                                MsgBox("Sum Assured less than the minimum sum assured of Rs.50000.", MsgBoxStyle.Information, u.strCompany)
                                                                posprm = True
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                                ' The plan dispatch runs only when no flag is set.
                                                ' Codes are compared partly by value (48, 89, 114,
                                                ' 136) and partly by exact text, so "048" reaches
                                                ' calprm048 but "0149" reaches nothing.
                                                If cir = False Then
                                                    If termrid = False Then
                                                        If b = False Then
                                                            If sixtymuch = False Then
                                                                If posprm = False Then
                                                                    If posprm = False Then
                                                                        If posprm = False Then
                                                                            If posprm = False Then
                                                                                If posprm = False Then
                                                                                    If posprm = False Then
                                                                                        If posprm = False Then

                                                                                            If Val(pmPLANCODE.Text) = 48 Then
                                                                                                calprm048()
                                                                                            End If

                                                                                            If pmPLANCODE.Text = "102" Then
                                                                                                calprm102()
                                                                                            End If
                                                                                            If Val(pmPLANCODE.Text) = 89 Then
                                                                                                calprm089()
                                                                                            End If
                                                                                            If Val(pmPLANCODE.Text) = 114 Then
                                                                                                'call plan 114'
                                                                                                calprm114()
                                                                                            End If

                                                                                            If Val(pmPLANCODE.Text) = 136 Then
                                                                                                'call plan 136'
                                                                                                calprm136()
                                                                                            End If

                                                                                            If pmPLANCODE.Text = "149" Then
                                                                                                calPrm149()
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "159" Then
                                                                                                calprm159()
                                                                                            End If

                                                                                            If pmPLANCODE.Text = "162" Then
                                                                                                calprm162()
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "164" Then
                                                                                                'call plan 164'
                                                                                                calprm164()
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "167" Then
                                                                                                'call plan 167'
                                                                                                calprm167()
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "168" Then
                                                                                                calprm168()
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "178" Then
                                                                                                calprm178()
                                                                                            End If

                                                                                            If pmPLANCODE.Text = "179" Then
                                                                                                calprm179()
                                                                                            End If

                                                                                            If pmPLANCODE.Text = "184" Then
                                                                                                calprm184()
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "185" Then
                                                                                                calprm185()
                                                                                            End If

                                                                                            If pmPLANCODE.Text = "186" Then
                                                                                                calprm186()
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "190" Then
                                                                                                calprm190()
                                                                                            End If
                                                                                            ' After calprm136 returns, plan 136 has its term
                                                                                            ' rider, critical illness and PWB boxes unticked;
                                                                                            ' their text fields keep whatever calprm136 left in
                                                                                            ' them.
                                                                                            If pmPLANCODE.Text = "136" Then
                                                                                                cbTRsa.Checked = False

                                                                                                cbCIR.Checked = False
                                                                                                cbPWB.Checked = False
                                                                                            End If
                                                                                            If pmPLANCODE.Text = "192" Then
                                                                                                CalPrm192()
                                                                                            End If

                                                                                            ' Plans 2, 41, 50 and 103 each record an empty mode
                                                                                            ' in their own flag before calling their routine.
                                                                                            ' The flags are chained: plan 8 and every code after
                                                                                            ' it run only while mode002Blank is False, the next
                                                                                            ' group only while mode041Blank is False, and so on.
                                                                                            ' A blank mode on one of these plans therefore
                                                                                            ' blocks every code below it.
                                                                                            If pmPLANCODE.Text = "2" Or pmPLANCODE.Text = "02" Or pmPLANCODE.Text = "002" Then
                                                                                                mode002Blank = (pmMODE.Text = "")
                                                                                                If mode002Blank = False Then
                                                                                                    CALPRM002()
                                                                                                End If
                                                                                            End If
                                                                                            If mode002Blank = False Then
                                                                                                If pmPLANCODE.Text = "8" Or pmPLANCODE.Text = "08" Or pmPLANCODE.Text = "008" Then
                                                                                                    ' Plan 8 has its mode forced to "Single" before
                                                                                                    ' CALPRM008 runs, whatever the user chose.
                                                                                                    pmMODE.Text = "Single"
                                                                                                    CALPRM008()
                                                                                                End If
                                                                                                If pmPLANCODE.Text = "41" Or pmPLANCODE.Text = "041" Then
                                                                                                    mode041Blank = (pmMODE.Text = "")
                                                                                                    If mode041Blank = False Then
                                                                                                        Calprm041()
                                                                                                    End If
                                                                                                End If
                                                                                                If mode041Blank = False Then
                                                                                                    If pmPLANCODE.Text = "50" Or pmPLANCODE.Text = "050" Then
                                                                                                        mode050Blank = (pmMODE.Text = "")
                                                                                                        If mode050Blank = False Then
                                                                                                            Calprm050()
                                                                                                        End If
                                                                                                    End If
                                                                                                    If mode050Blank = False Then
                                                                                                        If pmPLANCODE.Text = "103" Then
                                                                                                            mode103Blank = (pmMODE.Text = "")
                                                                                                            If mode103Blank = False Then
                                                                                                                CALPRM103()
                                                                                                            End If
                                                                                                        End If
                                                                                                        If mode103Blank = False Then
                                                                                                            If pmPLANCODE.Text = "171" Then
                                                                                                                CalPrm171()
                                                                                                            End If

                                                                                                            If pmPLANCODE.Text = "174" Then
                                                                                                                calprm174()
                                                                                                            End If

                                                                                                            If pmPLANCODE.Text = "175" Then
                                                                                                                CalPrm175()
                                                                                                            End If
                                                                                                            If pmPLANCODE.Text = "165" Then
                                                                                                                CalPrm165()
                                                                                                            End If
                                                                                                            If pmPLANCODE.Text = "807" Then
                                                                                                                calprm807()
                                                                                                            End If

                                                                                                            If pmPLANCODE.Text = "812" Then
                                                                                                                calprm812()
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If

                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                MsgBox("Plan Code Blank", MsgBoxStyle.Information, u.strCompany)
                                                pmPLANCODE.Focus()
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' With the mode blank, only this message is shown; the closing loop then finds no flag
            ' set and exits silently.
            MsgBox("Mode Blank", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()

        End If

        ' The closing loop reports set flags one message at a time, in a fixed order:
        ' mode050Blank, mode041Blank, mode002Blank, cir, termrid, b, sixtymuch, term, sa. At each
        ' level a set flag skips the inner Do, shows its message, clears itself and loops back.
        ' The repeat then finds the flag False and moves inward. The Exit Sub at the innermost
        ' level is the only way out.
        Do
            ' Because the test includes Not mode103Blank, the body is entered whenever
            ' mode103Blank is False or any other flag is set. The mode103Blank message below is
            ' therefore shown only when that flag is the sole one set; if others are set as well,
            ' the exit is reached after their messages and it never appears.
            If mode050Blank OrElse mode041Blank OrElse mode002Blank OrElse cir OrElse termrid OrElse b OrElse _
              sixtymuch OrElse term OrElse Not mode103Blank Then
                Do
                    If mode050Blank = False Then
                        Do
                            If mode041Blank = False Then
                                Do
                                    If mode002Blank = False Then
                                        Do
                                            If cir = False Then
                                                Do
                                                    If termrid = False Then
                                                        Do
                                                            If b = False Then
                                                                Do
                                                                    If sixtymuch = False Then
                                                                        Do
                                                                            If term = False Then
                                                                                Do
                                                                                    ' With no flags left, the handler returns here. If
                                                                                    ' sa was set, its message is shown once, sa is
                                                                                    ' cleared, and this unconditional Do repeats to
                                                                                    ' reach the exit.
                                                                                    If sa = False Then
                                                                                        posprm = False
                                                                                        Exit Sub
                                                                                    End If
                                                                                    sa = False
                                                                                    MsgBox("Sum Assured invalid", MsgBoxStyle.Information, u.strCompany)
                                                                                    PMSumAssured.Focus()
                                                                                Loop
                                                                            End If
                                                                            term = False
                                                                            MsgBox("Policy Term invalid", MsgBoxStyle.Information, u.strCompany)
                                                                            pmpolicyterm.Focus()
                                                                        Loop
                                                                    End If
                                                                    ' Setting posprm keeps the enclosing Loop While
                                                                    ' repeating, so sixtymuch is retested as False and
                                                                    ' control moves inward to the term and sum assured
                                                                    ' checks.
                                                                    sixtymuch = False
                                                                    MsgBox("Mismatch between policy term and premium term", MsgBoxStyle.Information, u.strCompany)
                                                                    pmpolicyterm.Focus()
                                                                    posprm = True
                                                                Loop While posprm = True
                                                            End If
                                                            b = False
                                                            MsgBox("Accident Benefit SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                                                            txtABsa.Focus()
                                                            posprm = True
                                                        Loop While posprm = True
                                                    End If
                                                    termrid = False
                                                    MsgBox("Term Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                                                    txtTRSA.Focus()
                                                    txtTotalModalPremium.Text = ""
                                                    posprm = True
                                                Loop While posprm = True
                                            End If
                                            cir = False
                                            MsgBox("Critical Illness Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                                            txtCIRsa.Focus()
                                            txtTotalModalPremium.Text = ""
                                            posprm = True
                                        Loop While posprm = True
                                    End If
                                    mode002Blank = False
                                    MsgBox("Please select Mode", MsgBoxStyle.Information, u.strCompany)
                                    pmMODE.Focus()
                                    posprm = True
                                Loop While posprm = True
                            End If
                            mode041Blank = False
                            MsgBox("Please select Mode", MsgBoxStyle.Information, u.strCompany)
                            pmMODE.Focus()
                            posprm = True
                        Loop While posprm = True
                    End If
                    mode050Blank = False
                    MsgBox("Please select Mode", MsgBoxStyle.Information, u.strCompany)
                    pmMODE.Focus()
                    posprm = True
                Loop While posprm = True
            End If
            ' This is reached only when mode103Blank is the only flag set. After the message, the
            ' repeat enters the body because mode103Blank is now False, and it leaves through the
            ' innermost exit.
            mode103Blank = False
            MsgBox("Please select Mode", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
            posprm = True
        Loop While posprm = True
    End Sub
End Class
