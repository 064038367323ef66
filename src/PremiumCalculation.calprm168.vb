' Computes the modal premium for the policy typed on the form. It checks premium term against
' mode, works out the entry age, turns a tabular rate into the base premium, then adds the
' accident benefit, term, critical illness and premium waiver rider premiums and totals them.
' Which of two branches runs depends on whether the policy term differs from the premium term; the
' branches differ in how the accident benefit sum and rate are found and in the premium term
' passed to the rider rate lookups. Rates come back through shared fields (TPrate, TRrate168,
' TRrate, CIRate, PWBRate, diffyyyy, diffmm), so each lookup call must run just before its field
' is read. A rider sum that is not a multiple of 1000 is recorded in a local flag and reported by
' the cascade at the end, while a ticked rider with a blank sum stops at once with a message.
Imports System.Data.OleDb

Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    Private Sub calprm168()
        ' CIflag2, TRflag2 and ABflag belong to the equal-term branch, and CIflag and TRflag to
        ' the other branch. Each is set when its rider sum is not a multiple of 1000; the step
        ' then skips its clamping and every later rider, and the message is left to the cascade at
        ' the end.
        Dim CIflag2 As Boolean = False
        Dim TRflag2 As Boolean = False
        Dim ABflag As Boolean = False
        Dim CIflag As Boolean = False
        Dim TRflag As Boolean = False
        ' Set only when a branch reaches its total; the final cascade treats False with no mode
        ' mismatch as a quiet return.
        Dim prmcalflag As Boolean = False
        ' Set when the premium term is 1 but the mode does not start with "S".
        Dim pptmodecheck As Boolean = False
        ' Set when the mode starts with "S" (e.g. "Single") but the premium term is not 1.
        Dim modesinglecheck As Boolean = False
        Dim calflag As Boolean = False

        ' Only the first letter is compared, so any mode text beginning with "S" counts as single
        ' here.
        If Mid(pmMODE.Text, 1, 1) = "S" Then
            If Val(pmpremiumterm.Text) <> 1 Then
                modesinglecheck = True 'mode single ppt not one
            End If
        End If
        ' The ppt-1 check runs only when the single-mode check passed, so at most one of the two
        ' mismatch flags is ever set.
        If modesinglecheck = False Then  ' single mode check For 1 ppt misssed
            If Val(pmpremiumterm.Text) = 1 Then 'ppt 1
                If Not (Mid(pmMODE.Text, 1, 1) = "S") Then
                    pptmodecheck = True
                End If
            End If
            If pptmodecheck = False Then ' mode check For 1 ppt misssed
                ' Chooses the branch. Unequal terms use the table-driven accident benefit (sum
                ' forced to the basic sum assured) and pass the real premium term to the rider
                ' lookups. Equal terms use a fixed accident benefit rate and pass 100 instead.
                If Val(pmpolicyterm.Text) <> Val(pmpremiumterm.Text) Then ' pterm not equal pptterm
                    ' CalAge takes the commencement date first and the birth date second, and
                    ' leaves the difference in diffyyyy and diffmm.
                    Call CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                    ' Age is rounded to the nearest birthday: 29 years 7 months gives 30, while 29
                    ' years 5 months gives 29.
                    If diffmm >= 6 Then
                        Age = diffyyyy + 1
                    Else
                        Age = diffyyyy
                    End If
                    EntryAge.Text = Age
                    ' FindTabularPrm leaves its rate in TPrate, which the mode and size
                    ' adjustments below change in place.
                    FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                    ' Mode loading: Yearly takes 2% off and Half Yearly takes 1% off, while
                    ' "Monthly - Ordinary" adds 5%. Single, Quarterly and any other text are left
                    ' unchanged. For example, a rate of 50 becomes 49, 49.5 or 52.5.
                    If pmMODE.Text = "Yearly" Then
                        TPrate = TPrate - ((TPrate * 2) / 100)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        TPrate = TPrate - ((TPrate * 1) / 100)
                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                        TPrate = TPrate + ((TPrate * 5) / 100)
                    End If
                    ' A flat rebate of 2 per thousand is applied after the percentage. A yearly
                    ' rate of 49 on a sum of 200000 becomes 47.
                    If Val(PMSumAssured.Text) >= 105000 Then
                        TPrate = TPrate - 2
                    End If
                    ' The rate is per 1000 of sum assured, and the divisor also splits it into
                    ' instalments. Yearly 200000 at 47 gives 9400. Half Yearly at 47.5 gives 4750.
                    ' Monthly at 50.5 gives 841.67, rounded to 842. Any mode not matched by name
                    ' falls into the 12000 divisor. Math.Round uses banker's rounding at exact
                    ' halves.
                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 1000)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 2000)
                    ElseIf pmMODE.Text <> "Quarterly" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 12000)
                    Else
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 4000)
                    End If


                    ' Looks up the accident benefit rate by policy term and premium term; both
                    ' values are inserted into the SQL as numbers produced by Val.
                    Dim conget2 As New OleDbConnection(u.strConnXLDB)
                    Dim querystring As String = ("SELECT Rate from DABRates168 where ")
                    Dim cmd2 As OleDbCommand = New OleDbCommand((querystring & " term = " & Val(pmpolicyterm.Text) & " and ppt =" & Val(pmpremiumterm.Text)), conget2)
                    Dim dbread2 As OleDbDataReader

                    If conget2.State = ConnectionState.Closed Then
                        conget2.Open()
                    End If

                    Dim rate1 As Double = 0

                    dbread2 = cmd2.ExecuteReader
                    dbread2.Read()

                    ' When no row matches, the rate stays 0, so a ticked accident benefit gets a
                    ' zero premium.
                    rate1 = If(dbread2.HasRows = True, CDbl(dbread2.Item("rate")), 0)


                    ' In this branch the accident benefit sum is not typed by the user; it is
                    ' copied from the basic sum assured.
                    If cbAB.Checked = True Then 'Accident Benefit Rider Calculation
                        txtABsa.Text = PMSumAssured.Text
                        If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                            txtABprm.Text = Math.Round((Val(PMSumAssured.Text) * rate1) / 1000)
                        ElseIf pmMODE.Text = "Half Yearly" Then
                            txtABprm.Text = Math.Round((Val(PMSumAssured.Text) * rate1) / 2000)
                        ElseIf pmMODE.Text <> "Quarterly" Then
                            txtABprm.Text = Math.Round((Val(PMSumAssured.Text) * rate1) / 12000)
                        Else
                            txtABprm.Text = Math.Round((Val(PMSumAssured.Text) * rate1) / 4000)
                        End If

                    End If
                    ' Term rider eligibility needs entry age above 17 and entry age plus policy
                    ' term below 61. Age 30 with term 30 gives 60 and passes; age 35 with term 26
                    ' gives 61, and the box is unticked and cleared.
                    If cbTRsa.Checked = False Then
                        txtTRSA.Text = ""
                        txtTRprm.Text = ""
                    ElseIf Not ((Val(EntryAge.Text) > 17) And (Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61)) Then
                        cbTRsa.Checked = False
                        txtTRSA.Text = ""
                        txtTRprm.Text = ""
                    ElseIf Not (txtTRSA.Text = "") Then
                        ' Sets TRflag for a non-multiple of 1000 (150500 Mod 1000 = 500). That
                        ' skips the clamps and every later rider in this branch, and the closing
                        ' cascade shows the message.
                        TRflag = (Val(txtTRSA.Text) Mod 1000) > 0
                        If TRflag = False Then
                            ' The clamps run in order: raise to at least 100000, then cap at the
                            ' basic sum assured, then cap at 2500000. Because of this order, a
                            ' basic sum of 80000 beats the minimum: a typed 50000 becomes 100000
                            ' and then 80000.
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
                        ' A ticked rider with a blank sum ends the whole routine here. The basic
                        ' premium and any accident benefit already shown stay on the form, and no
                        ' total is produced.
                        MsgBox("Term Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                        txtTRSA.Focus()
                        calflag = True
                        Exit Sub
                    End If

                    If TRflag = False Then
                        If calflag = False Then
                            ' FindTermRiderRate168 sets TRrate168. If the rider is unticked, the
                            ' sum is blank and Val gives 0, so the term premium works out to 0.
                            Call FindTermRiderRate168(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                            If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                                ' The term premium uses the same per-1000 modal divisors as the
                                ' base premium but no mode loading. It is rounded only after the
                                ' division.
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate168 / 1000
                            ElseIf pmMODE.Text = "Half Yearly" Then
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate168 / 2000
                            ElseIf pmMODE.Text <> "Quarterly" Then
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate168 / 12000
                            Else
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate168 / 4000
                            End If
                            txtTRprm.Text = Math.Round(Val(txtTRprm.Text))

                            ' Critical illness uses the same age and term eligibility test as the
                            ' term rider.
                            If cbCIR.Checked = False Then
                                txtCIRsa.Text = ""
                                txtCIRprm.Text = ""
                            ElseIf Not ((Val(EntryAge.Text) > 17) And (Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61)) Then
                                cbCIR.Checked = False
                                txtCIRsa.Text = ""
                                txtCIRprm.Text = ""
                            ElseIf Not (txtCIRsa.Text = "") Then
                                CIflag = (Val(txtCIRsa.Text) Mod 1000) > 0
                                If CIflag = False Then
                                    ' The clamps use a 100000 minimum, then a cap at the basic sum
                                    ' assured, then a 1000000 ceiling, in that order.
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
                                calflag = True
                                Exit Sub
                            End If

                            If CIflag = False Then
                                If calflag = False Then
                                    ' FindCIRiderRate sets CIRate, which then gets the same mode
                                    ' percentages as the base rate.
                                    Call FindCIRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                    If pmMODE.Text = "Yearly" Then
                                        CIRate = CIRate - ((CIRate * 2) / 100)
                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                        CIRate = CIRate - ((CIRate * 1) / 100)
                                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                                        CIRate = CIRate + ((CIRate * 5) / 100)
                                    End If
                                    ' Single mode gets a size rebate instead of a percentage: 0.25
                                    ' off for sums from 100000 to 199999 and 0.5 off from 200000.
                                    ' For example, a rate of 4 on 250000 becomes 3.5, giving 875.
                                    If pmMODE.Text = "Single" Then
                                        If Val(txtCIRsa.Text) > 99999 And Val(txtCIRsa.Text) < 200000 Then
                                            CIRate = CIRate - 0.25
                                        ElseIf Val(txtCIRsa.Text) > 199999 Then
                                            CIRate = CIRate - 0.5
                                        End If
                                    End If


                                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                                        txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 1000)
                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                        txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 2000)
                                    ElseIf pmMODE.Text <> "Quarterly" Then
                                        txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 12000)
                                    Else
                                        txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 4000)
                                    End If

                                    ' The premium waiver sum is the modal premium it covers: term
                                    ' plus accident benefit plus basic, with critical illness left
                                    ' out. In this branch it is filled in without looking at
                                    ' cbPWB.
                                    txtPWBsa.Text = Math.Round(Val(txtTRprm.Text) + Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text))
                                    Call FINDPWBriderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                    ' PWBRate is applied per 100, not per 1000. A waiver sum of
                                    ' 10000 at a rate of 3 gives 300.
                                    txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * PWBRate / 100)
                                    ' A blank rider field counts as 0 through Val, so unticked
                                    ' riders add nothing.
                                    txtTotalModalPremium.Text = Val(txtCIRprm.Text) + Val(txtABprm.Text) + Val(txtTRprm.Text) + Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text)
                                    ' The numeric total is copied to the POLICY_MASTER form before
                                    ' the cascade turns it into rupee text.
                                    My.Forms.POLICY_MASTER.txtTotalModalPremium.Text = Val(txtTotalModalPremium.Text)
                                    prmcalflag = True 'condition temp. set
                                End If
                            End If
                        End If
                    End If
                Else

                    ' The equal-term branch repeats the same age and base-premium steps as the
                    ' first branch.
                    Call CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                    If diffmm >= 6 Then
                        Age = diffyyyy + 1
                    Else
                        Age = diffyyyy
                    End If
                    EntryAge.Text = Age
                    FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                    If pmMODE.Text = "Yearly" Then
                        TPrate = TPrate - ((TPrate * 2) / 100)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        TPrate = TPrate - ((TPrate * 1) / 100)
                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                        TPrate = TPrate + ((TPrate * 5) / 100)
                    End If
                    If Val(PMSumAssured.Text) >= 105000 Then
                        TPrate = TPrate - 2
                    End If

                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 1000)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 2000)
                    ElseIf pmMODE.Text <> "Quarterly" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 12000)
                    Else
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 4000)
                    End If


                    ' The accident benefit here needs only an entry age above 17; there is no
                    ' limit on age plus term.
                    If cbAB.Checked = False Then
                        txtABsa.Text = ""
                        txtABprm.Text = ""
                    ElseIf Val(EntryAge.Text) <= 17 Then
                        cbAB.Checked = False
                        txtABsa.Text = ""
                        txtABprm.Text = ""
                    ElseIf Not (txtABsa.Text = "") Then
                        ' The sum must be a multiple of 1000. The clamps then apply a 50000
                        ' minimum, a cap at the basic sum assured and a 5000000 ceiling, in that
                        ' order.
                        ABflag = (Val(txtABsa.Text) Mod 1000) > 0
                        If ABflag = False Then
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
                        MsgBox("Accident Benefit SA Blank", MsgBoxStyle.Information, u.strCompany)
                        txtABsa.Focus()
                        calflag = True
                        Exit Sub
                    End If
                    If ABflag = False Then
                        If calflag = False Then
                            ' The accident benefit is charged at a fixed 1 per 1000 of its own
                            ' sum, split by the modal divisors. 300000 yearly gives 300, and
                            ' quarterly gives 75.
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
                            If cbTRsa.Checked = False Then
                                txtTRSA.Text = ""
                                txtTRprm.Text = ""
                            ElseIf Not ((Val(EntryAge.Text) > 17) And (Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61)) Then
                                cbTRsa.Checked = False
                                txtTRSA.Text = ""
                                txtTRprm.Text = ""
                            ElseIf Not (txtTRSA.Text = "") Then
                                TRflag2 = (Val(txtTRSA.Text) Mod 1000) > 0
                                If TRflag2 = False Then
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
                                calflag = True
                                Exit Sub
                            End If

                            If TRflag2 = False Then
                                If calflag = False Then

                                    ' The premium term argument is the fixed value 100 here, not
                                    ' the form's premium term; the rate comes back in TRrate.
                                    Call FindTermRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)
                                    txtTRprm.Text = Math.Round((Val(txtTRSA.Text) * TRrate) / 1000)

                                    ' The term premium is divided by the modal divisors and then
                                    ' rounded, in the same way as in the other branch.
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
                                    If cbCIR.Checked = False Then
                                        txtCIRsa.Text = ""
                                        txtCIRprm.Text = ""
                                    ElseIf Not ((Val(EntryAge.Text) > 17) And (Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61)) Then
                                        cbCIR.Checked = False
                                        txtCIRsa.Text = ""
                                        txtCIRprm.Text = ""
                                    ElseIf Not (txtCIRsa.Text = "") Then
                                        CIflag2 = (Val(txtCIRsa.Text) Mod 1000) > 0
                                        If CIflag2 = False Then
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
                                        calflag = True
                                        Exit Sub
                                    End If
                                    If CIflag2 = False Then
                                        If calflag = False Then
                                            ' The critical illness rate is also looked up with 100
                                            ' as the premium term.
                                            Call FindCIRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)
                                            If pmMODE.Text = "Yearly" Then
                                                CIRate = CIRate - ((CIRate * 2) / 100)
                                            ElseIf pmMODE.Text = "Half Yearly" Then
                                                CIRate = CIRate - ((CIRate * 1) / 100)
                                            ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                                                CIRate = CIRate + ((CIRate * 5) / 100)
                                            End If
                                            If pmMODE.Text = "Single" Then
                                                If Val(txtCIRsa.Text) > 99999 And Val(txtCIRsa.Text) < 200000 Then
                                                    CIRate = CIRate - 0.25
                                                ElseIf Val(txtCIRsa.Text) > 199999 Then
                                                    CIRate = CIRate - 0.5
                                                End If
                                            End If

                                            ' Only Yearly is matched by name for the 1000 divisor
                                            ' here. Modes other than Half Yearly and Quarterly
                                            ' fall into the 12000 divisor.
                                            If pmMODE.Text = "Yearly" Then
                                                txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 1000)
                                            ElseIf pmMODE.Text = "Half Yearly" Then
                                                txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 2000)
                                            ElseIf pmMODE.Text <> "Quarterly" Then
                                                txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 12000)
                                            Else
                                                txtCIRprm.Text = Math.Round((Val(txtCIRsa.Text) * CIRate) / 4000)
                                            End If

                                            ' In this branch the premium waiver is computed only
                                            ' when cbPWB is ticked; otherwise its fields are
                                            ' blanked and add 0 to the total.
                                            If Not (cbPWB.Checked = True) Then
                                                txtPWBsa.Text = ""
                                                txtPWBprm.Text = ""
                                            Else
                                                txtPWBsa.Text = Math.Round(Val(txtTRprm.Text) + Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text))
                                                Call FINDPWBriderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)
                                                txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * PWBRate / 100)
                                            End If
                                            ' The total is the sum of the five premium fields.
                                            ' Unlike the other branch, it is not copied to
                                            ' POLICY_MASTER.
                                            txtTotalModalPremium.Text = Val(txtCIRprm.Text) + Val(txtABprm.Text) + Val(txtTRprm.Text) + Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text)
                                            prmcalflag = True 'condition temp. set
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The nested checks report at most one problem. A set rider flag skips all later riders in
        ' its branch, so only one of the five flags can be True in a run. When all are False, the
        ' code falls through to the premium checks.
        If CIflag2 = False Then
            If TRflag2 = False Then
                If ABflag = False Then
                    If CIflag = False Then
                        If TRflag = False Then
                            If prmcalflag = False Then
                                If pptmodecheck = False Then
                                    ' With no premium computed and neither mismatch flag set, the
                                    ' routine returns without a message.
                                    If modesinglecheck = False Then
                                        calflag = False
                                        Exit Sub
                                    End If
                                    ' Reached when the mode starts with "S" but the premium term
                                    ' is not 1.
                                    modesinglecheck = False
                                    MsgBox("Mismatch between ppt and mode.", MsgBoxStyle.Information, u.strCompany)
                                    Exit Sub
                                End If
                                ' Reached when the premium term is 1 but the mode does not start
                                ' with "S".
                                pptmodecheck = False
                                MsgBox("Mismatch between ppt and mode.", MsgBoxStyle.Information, u.strCompany)
                                calflag = True
                                Exit Sub
                            End If
                            prmcalflag = False
                            ' A negative result can come from the flat rebate of 2: a tabular rate
                            ' of 1.5 becomes -0.5 and the base premium goes below zero. Both
                            ' fields are then cleared.
                            If Not (Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0) Then
                                ' For a mode starting with "S", the waiver rider is unticked and
                                ' its fields are blanked after the total has been summed.
                                If Mid(pmMODE.Text, 1, 1) = "S" Then
                                    cbPWB.Checked = False
                                    txtPWBsa.Text = ""
                                    txtPWBprm.Text = ""
                                End If
                                ' The numeric total is replaced by display text prefixed with
                                ' "Rs." and grouped with separators.
                                txtTotalModalPremium.Text = "Rs." & Format(Val(txtTotalModalPremium.Text), "##,##,##,##0")
                                calflag = True
                            Else
                                MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                                txtTotalModalPremium.Text = ""
                                txtBasicSAModalPremium.Text = ""
                                calflag = True
                            End If
                            Exit Sub
                        End If
                        ' Reached only from the unequal-term branch, when the term rider sum was
                        ' not a multiple of 1000.
                        TRflag = False
                        MsgBox("Term Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                        txtTRSA.Focus()
                        calflag = True
                        Exit Sub
                    End If
                    ' Reached only from the unequal-term branch, when the critical illness sum was
                    ' not a multiple of 1000.
                    CIflag = False
                    MsgBox("Critical Illness Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                    txtCIRsa.Focus()
                    calflag = True
                    Exit Sub
                End If
                ' Reached only from the equal-term branch; the term and critical illness riders
                ' were skipped after the accident benefit check failed.
                ABflag = False
                MsgBox("Accident Benefit SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                txtABsa.Focus()
                calflag = True
                Exit Sub
            End If
            ' Reached from the equal-term branch when the term rider sum failed the
            ' multiple-of-1000 test.
            TRflag2 = False
            MsgBox("Term Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
            txtTRSA.Focus()
            calflag = True
            Exit Sub
        End If
        ' Reached when the equal-term branch's critical illness sum was not a multiple of 1000.
        ' Each message resets its flag, moves focus to the offending field and leaves the earlier
        ' premiums on the form.
        CIflag2 = False
        MsgBox("Critical Illness Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
        txtCIRsa.Focus()
        calflag = True
        Exit Sub

    End Sub

End Class
