' Computes a policy's modal premium from the form's commencement and birth dates, mode and sum
' assured, and writes the basic, rider and total amounts back into the form's text boxes.
' calprm159 first checks that mode and premium term agree, then derives the entry age and sets the
' policy and premium terms from it. It prices the base cover from the tabular rate with mode and
' sum-assured adjustments, then adds the optional term-rider and PWB premiums; the PWB rate is
' read from the RidersRate159 table. Most validation failures only set flags, which skip the later
' pricing steps and are reported together at the end.
Imports System.Data.OleDb

Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

#Region "Jeevan Saathi"
    Private Sub calprm159()
        ' Error flags that stop the nested pricing steps; except for a blank proposer age, which
        ' reports at once, the messages are raised in the block after the main If.
        Dim propAgeInvalid, premiumTermInvalid, ageterm, triderAgeInvalid, pgcerror As Boolean

        ' A Single mode needs a premium term of 1. This check uses the term the user typed, before
        ' it is overwritten below.
        If pmMODE.Text = "Single" Then
            premiumTermInvalid = (Val(pmpremiumterm.Text) <> 1)
        End If
        If Not (premiumTermInvalid) Then
            ' The reverse check: a premium term of 1 is allowed only with Single mode, so "01"
            ' with Yearly sets ageterm.
            If Val(pmpremiumterm.Text) = 1 Then 'single
                ageterm = (pmMODE.Text <> "Single")
            End If
            If Not (ageterm) Then
                txtTotalModalPremium.ReadOnly = True
                cbAB.Checked = False
                cbCIR.Checked = False
                ' CalAge works from the commencement and birth date fields, and the completed
                ' years are then read from diffyyyy as the entry age.
                CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                Age = diffyyyy
                EntryAge.Text = Age

                ' Both terms are fixed by entry age, e.g. age 5 gives a policy term of 21 and a
                ' premium term of 13; Single mode then forces the premium term to "01".
                pmpolicyterm.Text = 26 - Age
                pmpremiumterm.Text = 18 - Age
                If pmMODE.Text = "Single" Then
                    pmpremiumterm.Text = "01"
                End If
                If Val(pmpremiumterm.Text) = 18 - Age Or Val(pmpremiumterm.Text) = 1 Then
                    Dim term As Integer
                    term = 0
                    ' Tabular lookup uses term 18 for regular modes and the full policy term 26 -
                    ' Age for Single.
                    If Not Mid(pmMODE.Text, 1, 1) = "S" Then
                        term = 18
                    Else
                        term = 26 - Age
                    End If
                    FindTabularPrm(Val(pmPLANCODE.Text), Age, term, Val(pmpremiumterm.Text))
                    ' Mode adjustment on the tabular rate: Yearly takes 2% off, Half Yearly 1%,
                    ' Monthly - Ordinary adds 5%, and Quarterly and Single stay unchanged.
                    If pmMODE.Text = "Yearly" Then
                        TPrate = TPrate - (TPrate * 2 / 100)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        TPrate = TPrate - (TPrate * 1 / 100)
                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                        TPrate = TPrate + (TPrate * 5 / 100)
                    End If
                    ' Sum-assured rebate is applied after the mode adjustment. From 100000 to
                    ' 199000 it takes nothing off; at 200000 or more it takes 1.0 off the rate per
                    ' thousand.
                    If Val(PMSumAssured.Text) >= 100000 And Val(PMSumAssured.Text) <= 199000 Then
                        TPrate = TPrate - 0
                    ElseIf Val(PMSumAssured.Text) >= 200000 Then
                        TPrate = TPrate - 1.0
                    End If
                    ' Rate is per 1000 of sum assured per year, split by mode. Example: SA 200000,
                    ' rate 50, Yearly gives 50 × 0.98 = 49, minus 1 = 48, so 200000 × 48 / 1000 =
                    ' 9600.
                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 1000, 0)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 2000, 0)
                    ElseIf pmMODE.Text = "Quarterly" Then
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 4000, 0)
                    Else
                        txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 12000, 0)
                    End If
                    Dim enAge As Integer
                    Dim trSA, trPrm As Double
                    trPrm = 0

                    ' Term rider needs a numeric proposer age. A blank age reports immediately and
                    ' sets pgcerror; a non-numeric age is reported at the end.
                    If cbTRsa.Checked = True Then
                        If Not txtPropAge.Text = "" Then
                            triderAgeInvalid = False
                            triderAgeInvalid = Not (IsNumeric(txtPropAge.Text))
                            If Not (triderAgeInvalid) Then
                                enAge = Math.Round(Val(txtPropAge.Text))
                                CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                                Age = diffyyyy
                                EntryAge.Text = Age
                                Dim term1 As Integer
                                term1 = 18 - Age
                                FindTermRiderRate(enAge, term1, term1)
                                ' Rider cover is 20% of the sum assured, capped at 100000, so any
                                ' SA above 500000 gets the full 100000.
                                trSA = Val(PMSumAssured.Text) * (20 / 100)
                                If trSA > 100000 Then
                                    trSA = 100000
                                End If
                                ' Annual rider premium per 1000 of cover is split by the first
                                ' letter of the mode. Example: SA 300000 gives cover 60000; a
                                ' TRrate of 5 gives 300, or 150 Half Yearly. Math.Round uses
                                ' banker's rounding, so halves go to the even number.
                                trPrm = Math.Round((trSA * TRrate) / 1000)
                                If Mid(pmMODE.Text, 1, 1) = "H" Then
                                    trPrm = Math.Round(trPrm / 2)
                                ElseIf Mid(pmMODE.Text, 1, 1) = "Q" Then
                                    trPrm = Math.Round(trPrm / 4)
                                ElseIf Mid(pmMODE.Text, 1, 1) = "M" Then
                                    trPrm = Math.Round(trPrm / 12)
                                Else
                                    trPrm = trPrm / 1
                                End If
                                cbTRsa.Checked = True
                                txtTRSA.Text = trSA
                                txtTRprm.Text = trPrm
                            End If
                        Else
                            MsgBox("Proposer's Age Blank.", MsgBoxStyle.Information, u.strCompany)
                            txtPropAge.Focus()
                            pgcerror = True
                        End If
                    End If
                    ' PWB pricing and the total run only if the term-rider step raised no error.
                    If Not (triderAgeInvalid) Then
                        If Not (pgcerror) Then
                            Dim pwbPrm As Double
                            Dim propAge, dur As Integer

                            pwbPrm = 0

                            If cbPWB.Checked = True Then
                                If Not txtPropAge.Text = "" Then
                                    propAgeInvalid = False
                                    propAgeInvalid = Not (IsNumeric(txtPropAge.Text))
                                    If Not (propAgeInvalid) Then
                                        propAge = Math.Round(Val(txtPropAge.Text))
                                        ' Duration is the years left to the premium term, 18 minus
                                        ' the entry age shown on the form, and it selects the
                                        ' table row.
                                        dur = Math.Round(18 - Val(EntryAge.Text))
                                        Dim strSQL As String

                                        strSQL = ""
                                        ' Proposer age picks the age-band column of RidersRate159:
                                        ' up to 25, 26–30, 31–35, 36–40, 41–45 and 46–50.
                                        If propAge < 26 Then
                                            strSQL = "select age2025 as PWBprm from RidersRate159 where duration =" & dur
                                        ElseIf propAge > 25 And propAge < 31 Then
                                            strSQL = "select age2630 as PWBprm from RidersRate159  where duration =" & dur
                                        ElseIf propAge > 30 And propAge < 36 Then
                                            strSQL = "select age3135 as PWBprm from RidersRate159  where duration =" & dur
                                        ElseIf propAge > 35 And propAge < 41 Then
                                            strSQL = "select age3640 as PWBprm from RidersRate159  where duration =" & dur
                                        ElseIf propAge > 40 And propAge < 46 Then
                                            strSQL = "select age4145 as PWBprm from RidersRate159  where duration =" & dur
                                        ElseIf propAge > 45 And propAge < 51 Then
                                            strSQL = "select age4650 as PWBprm from RidersRate159 where duration =" & dur
                                        End If
                                        ' Only rows of type 'W' are read for this rider.
                                        strSQL = strSQL & " and type = 'W'"
                                        Dim sqlConnection1 As New OleDb.OleDbConnection(u.strConnXLDB)
                                        Dim cmd As New OleDb.OleDbCommand(strSQL, sqlConnection1)

                                        Dim reader As OleDbDataReader
                                        Dim PWBrate As Double

                                        If sqlConnection1.State = ConnectionState.Closed Then
                                            sqlConnection1.Open()
                                        End If
                                        reader = cmd.ExecuteReader()

                                        reader.Read()

                                        PWBrate = 0
                                        ' If no row matches, the rate falls back to 0, so the PWB
                                        ' premium becomes 0.
                                        PWBrate = If(reader.HasRows, CDbl(reader("pwbprm")), 0)

                                        ' PWB rate is a percentage of the basic modal premium,
                                        ' with 2% off for Yearly and 1% off for Half Yearly.
                                        ' Example: modal 9600, rate 3, Yearly gives 2.94, so 9600
                                        ' × 2.94 / 100 = 282.24, which rounds to 282.
                                        If pmMODE.Text = "Yearly" Then
                                            PWBrate = PWBrate - (PWBrate * 2 / 100)
                                            pwbPrm = Math.Round((Val(txtBasicSAModalPremium.Text) * PWBrate) / 100, 0)
                                        ElseIf pmMODE.Text = "Half Yearly" Then
                                            PWBrate = PWBrate - (PWBrate * 1 / 100)
                                            pwbPrm = Math.Round((Val(txtBasicSAModalPremium.Text) * PWBrate) / 100, 0)
                                        ElseIf pmMODE.Text <> "Quarterly" Then
                                            PWBrate = PWBrate - (PWBrate * 0 / 100)
                                            pwbPrm = Math.Round((Val(txtBasicSAModalPremium.Text) * PWBrate) / 100, 0)
                                        Else
                                            PWBrate = PWBrate - (PWBrate * 0 / 100)
                                            pwbPrm = Math.Round((Val(txtBasicSAModalPremium.Text) * PWBrate) / 100, 0)
                                        End If

                                        cbPWB.Checked = True
                                        ' PWB cover shown is the basic modal premium itself.
                                        txtPWBsa.Text = txtBasicSAModalPremium.Text 'PWBsa
                                        txtPWBprm.Text = pwbPrm
                                    End If
                                Else
                                    MsgBox("Proposer's Age Blank.", MsgBoxStyle.Information, u.strCompany)
                                    txtPropAge.Focus()
                                    pgcerror = True
                                End If
                            End If
                            If Not (propAgeInvalid) Then
                                If Not (pgcerror) Then
                                    ' Total is the basic modal premium plus both rider premiums; a
                                    ' rider that is unchecked adds 0 because trPrm and pwbPrm
                                    ' start at 0.
                                    txtTotalModalPremium.Text = Val(txtBasicSAModalPremium.Text) + trPrm + pwbPrm
                                    ' A negative basic or total, for example from a negative sum
                                    ' assured typed in, clears both fields instead of showing the
                                    ' amount.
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
                    MsgBox("Premium term incorrect.", MsgBoxStyle.Information, u.strCompany)
                End If
            End If
        End If
        ' Deferred reports run after the nested pricing, which any of these flags has already
        ' skipped. Each flag is reset once its message is shown.
        If propAgeInvalid Then
            propAgeInvalid = False
            MsgBox("Proposer's Age invalid.", MsgBoxStyle.Information, u.strCompany)
            txtPropAge.Focus()
            pgcerror = True
        End If
        If triderAgeInvalid Then
            triderAgeInvalid = False
            MsgBox("Proposer's Age invalid.", MsgBoxStyle.Information, u.strCompany)
            txtPropAge.Focus()
            pgcerror = True
        End If
        ' ageterm and premiumTermInvalid give the same message, covering the two directions of the
        ' mode/term mismatch checked at the top.
        If ageterm Then
            ageterm = False
            MsgBox("Mode and Premium term mismatch.", MsgBoxStyle.Information, u.strCompany)
            pgcerror = True
        End If
        If premiumTermInvalid Then
            premiumTermInvalid = False
            MsgBox("Mode and Premium term mismatch.", MsgBoxStyle.Information, u.strCompany)
        End If
    End Sub
#End Region

End Class
