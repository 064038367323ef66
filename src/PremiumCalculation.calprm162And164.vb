' Computes the modal premium for plan 162 from the form's inputs: entry age, a tabular base rate
' and three optional riders (accident benefit, term rider, critical illness rider), then writes
' the total to this form and to POLICY_MASTER. The code works in stages. It fixes the entry age,
' prices the base cover, then checks and prices each rider in turn. Each rider is reached only if
' the one before it passed its checks, so a blank or non-multiple-of-1000 rider SA stops every
' later rider and the total. The lookup helpers called here pass their results back through shared
' fields such as diffyyyy, diffmm, TPrate, TRrate and CIRate.
Option Explicit On
Imports AppGlobals = Perfect_Agent_Plus.Module8.u

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Resources


Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Does nothing unless the plan code box holds exactly "162". Errors found along the way are
    ''' reported at two points: a blank SA shows its message at once, while a non-multiple-of-1000
    ''' SA shows its message only at the end.
    ''' </summary>
    Private Sub calprm162()
        Dim flgCIR As Boolean = False
        Dim flgTR As Boolean = False
        Dim flgAB As Boolean = False
        ' Set when a rider SA box is blank; it blocks all pricing that follows without showing a
        ' second message at the end.
        Dim flag As Boolean = False
        Dim ABrate As Double

        If (pmPLANCODE.Text = "162") Then

            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' Age goes to the nearer birthday, rounding up from six months: 34 years 7 months
            ' gives 35, while 34 years 5 months gives 34.
            If diffmm >= 6 Then
                Age = diffyyyy + 1
            Else
                Age = diffyyyy
            End If
            EntryAge.Text = Age

            ' Fills the shared TPrate, a rate per 1000 of sum assured, which the next steps adjust
            ' for mode.
            FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
            ' Mode loading on the rate: Yearly takes 2% off and Half Yearly 1% off, so a rate of
            ' 50 becomes 49 or 49.5. Monthly - Ordinary adds 5%, giving 52.5. Quarterly and Single
            ' stay unchanged.
            If pmMODE.Text = "Yearly" Then
                TPrate = TPrate - ((TPrate * 2) / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - ((TPrate * 1) / 100)
            ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                TPrate = TPrate + ((TPrate * 5) / 100)
            End If

            If pmMODE.Text = "Single" Then
                ' Large single-premium policies of 5,000,000 SA or more get a flat 2.0 off the
                ' rate per 1000, applied after any mode loading.
                If Val(PMSumAssured.Text) >= 5000000.0 Then
                    TPrate = TPrate - 2.0
                End If
            End If

            ' Splits the yearly premium per 1000 SA by instalments per year. Any mode other than
            ' Yearly, Single, Half Yearly or Quarterly falls to the monthly divisor 12000. For
            ' example, 1,000,000 SA at rate 49 on Yearly gives 49000.
            If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 1000), 0)
            ElseIf pmMODE.Text = "Half Yearly" Then
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 2000), 0)
            ElseIf pmMODE.Text <> "Quarterly" Then
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 12000), 0)
            Else
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 4000), 0)
            End If
            ' Accident benefit is always switched on, with its SA copied from the basic SA and
            ' capped at 5,000,000.
            cbAB.Checked = True
            txtABsa.Text = PMSumAssured.Text
            If Val(txtABsa.Text) > 5000000 Then
                txtABsa.Text = "5000000"
            End If
            ' AB chk start 
            If cbAB.Checked = False Then
                txtABsa.Text = ""
                txtABprm.Text = ""
            Else
                ' Entry ages of 17 or below get no accident benefit; the rider is unchecked and
                ' its boxes cleared.
                If Val(EntryAge.Text) <= 17 Then
                    cbAB.Checked = False
                    txtABsa.Text = ""
                    txtABprm.Text = ""
                Else
                    If txtABsa.Text <> "" Then
                        ' A non-multiple of 1000 skips clamping and all later pricing; the message
                        ' is shown after the main block.
                        flgAB = (Val(txtABsa.Text) Mod 1000) > 0
                        If Not flgAB Then
                            ' Clamps the AB SA to the range 50,000 up to the lower of the basic SA
                            ' and 5,000,000.
                            If Val(txtABsa.Text) < 50000.0 Then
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
                        MsgBox("Accident Benefit SA Blank", MsgBoxStyle.Information, AppGlobals.strCompany)
                        txtABsa.Focus()
                        flag = True
                    End If
                End If
            End If
            ' AB chk end
            If flgAB = False Then
                If flag = False Then
                    ABrate = 0
                    Dim xrs As OleDbConnection
                    Dim rs As OleDbDataReader
                    Dim sql As String
                    xrs = New OleDbConnection(AppGlobals.strConnXLDB)
                    ' Rate is looked up by policy term and premium term only, not by age, from the
                    ' DABRates162 table in the AppGlobals.strConnXLDB database.
                    sql = "SELECT Rate from DABRates162  where term =" & Val(pmpolicyterm.Text)
                    sql = sql & "and ppt = " & Val(pmpremiumterm.Text)

                    Dim xcm = New OleDbCommand(sql, xrs)
                    If xrs.State = ConnectionState.Open Then xrs.Close()
                    xrs.Open()
                    rs = xcm.ExecuteReader
                    rs.Read()
                    ' No matching row leaves the AB rate at 0, so the AB premium becomes 0 instead
                    ' of an error.
                    If rs.HasRows Then
                        ABrate = rs("rate")
                    Else
                        ABrate = 0
                    End If

                    ' Same instalment divisors as the base premium, but the AB premium is not
                    ' rounded.
                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 1000
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 2000
                    ElseIf pmMODE.Text <> "Quarterly" Then
                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 12000
                    Else
                        txtABprm.Text = Val(txtABsa.Text) * ABrate / 4000
                    End If

                    ' TR chk start 
                    If cbTRsa.Checked = False Then
                        txtTRSA.Text = ""
                        txtTRprm.Text = ""
                    Else
                        ' Term rider needs an entry age over 17 and cover ending before age 61.
                        ' Age 35 with term 25 (sum 60) qualifies, but term 26 (sum 61) drops the
                        ' rider.
                        If Val(EntryAge.Text) > 17 And Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61 Then
                            If txtTRSA.Text <> "" Then
                                flgTR = (Val(txtTRSA.Text) Mod 1000) > 0
                                If Not flgTR Then
                                    ' Clamps the TR SA to the range 100,000 up to the lower of the
                                    ' basic SA and 2,500,000.
                                    If Val(txtTRSA.Text) < 100000.0 Then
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
                                MsgBox("Term Rider SA Blank", MsgBoxStyle.Information, AppGlobals.strCompany)
                                txtTRSA.Focus()
                                flag = True
                            End If
                        Else
                            cbTRsa.Checked = False
                            txtTRSA.Text = ""
                            txtTRprm.Text = ""
                        End If
                    End If
                    ' TR chk end

                    If flgTR = False Then
                        If flag = False Then
                            ' Fills the shared TRrate from entry age, policy term and premium
                            ' term. If the rider is unchecked, the TR SA is blank, Val gives 0,
                            ' and the TR premium comes out as 0.
                            FindTermRiderRate162(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))

                            txtTRprm.Text = Math.Round(Val(txtTRSA.Text) * TRrate / 1000)


                            ' Sets the TR premium using the same mode divisors as the base
                            ' premium, without rounding.
                            If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 1000
                            ElseIf pmMODE.Text = "Half Yearly" Then
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 2000
                            ElseIf pmMODE.Text <> "Quarterly" Then
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 12000
                            Else
                                txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 4000
                            End If
                            'CIR chk start 
                            If cbCIR.Checked = False Then
                                txtCIRsa.Text = ""
                                txtCIRprm.Text = ""
                            Else
                                ' Uses the same age and term eligibility as the term rider. When
                                ' it fails, the CI rider is unchecked and its boxes cleared.
                                If Val(EntryAge.Text) > 17 And Val(EntryAge.Text) + Val(pmpolicyterm.Text) < 61 Then
                                    If txtCIRsa.Text <> "" Then
                                        flgCIR = (Val(txtCIRsa.Text) Mod 1000) > 0

                                        If Not flgCIR Then
                                            ' Clamps the CI SA to the range 100,000 up to the
                                            ' lower of the basic SA and 1,000,000.
                                            If Val(txtCIRsa.Text) < 100000.0 Then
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
                                        MsgBox("Critical Illness Rider SA Blank", MsgBoxStyle.Information, AppGlobals.strCompany)
                                        txtCIRsa.Focus()
                                        flag = True
                                    End If
                                Else
                                    cbCIR.Checked = False
                                    txtCIRsa.Text = ""
                                    txtCIRprm.Text = ""
                                End If
                            End If
                            ' CIR chk end

                            If flgCIR = False Then

                                If flag = False Then
                                    FindCIRiderRate162(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                                    ' Uses the same mode loading as the base rate: Yearly 2% off,
                                    ' Half Yearly 1% off, Monthly - Ordinary 5% extra.
                                    If pmMODE.Text = "Yearly" Then '2015-04-15
                                        CIRate = CIRate - ((CIRate * 2) / 100)
                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                        CIRate = CIRate - ((CIRate * 1) / 100)
                                    ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                                        CIRate = CIRate + ((CIRate * 5) / 100)
                                    End If


                                    If pmMODE.Text = "Single" Then
                                        ' Single-premium discount on the CI rate by CI SA. From
                                        ' 100,000 to 199,999 the rate drops by 0.25. From 200,000
                                        ' upward it drops by 0.5.
                                        If Val(txtCIRsa.Text) > 99999.0 And Val(txtCIRsa.Text) < 200000.0 Then
                                            CIRate = CIRate - 0.25
                                        ElseIf Val(txtCIRsa.Text) > 199999.0 Then
                                            CIRate = CIRate - 0.5
                                        End If
                                    End If

                                    ' The CI premium is rounded to a whole amount, unlike the AB
                                    ' and TR premiums.
                                    If pmMODE.Text = "Yearly" Or pmMODE.Text = "Single" Then
                                        txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 1000)
                                    ElseIf pmMODE.Text = "Half Yearly" Then
                                        txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 2000)
                                    ElseIf pmMODE.Text <> "Quarterly" Then
                                        txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 12000)
                                    Else
                                        txtCIRprm.Text = Math.Round(Val(txtCIRsa.Text) * CIRate / 4000)
                                    End If


                                    ' Sums all four premiums, where blank boxes count as 0. The
                                    ' same total is also written to POLICY_MASTER's total box.
                                    txtTotalModalPremium.Text = Val(txtBasicSAModalPremium.Text) + Val(txtABprm.Text) + Val(txtTRprm.Text) + Val(txtCIRprm.Text)
                                    POLICY_MASTER.txtTotalModalPremium.Text = Val(txtBasicSAModalPremium.Text) + Val(txtABprm.Text) + Val(txtTRprm.Text) + Val(txtCIRprm.Text)
                                    ' A negative base or total premium clears both boxes, so
                                    ' neither form keeps a value that cannot be valid.
                                    If Val(txtBasicSAModalPremium.Text) < 0.0 Or Val(txtTotalModalPremium.Text) < 0.0 Then
                                        MsgBox("Please enter only valid values", MsgBoxStyle.Information, AppGlobals.strCompany)
                                        txtTotalModalPremium.Text = ""
                                        txtBasicSAModalPremium.Text = ""
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Each failed multiple-of-1000 check shows its own message. Because AB is checked last, it
        ' takes the focus when several fail at once, although an AB failure stops the TR and CIR
        ' checks before they run.
        If flgCIR Then
            MsgBox("Critical Illness Rider SA to be multiple of 1000", MsgBoxStyle.Information, AppGlobals.strCompany)
            txtCIRsa.Focus()
        End If
        If flgTR Then
            MsgBox("Term Rider SA to be multiple of 1000", MsgBoxStyle.Information, AppGlobals.strCompany)
            txtTRSA.Focus()
        End If
        If flgAB Then
            MsgBox("Accident Benefit SA to be multiple of 1000", MsgBoxStyle.Information, AppGlobals.strCompany)
            txtABsa.Focus()
        End If
    End Sub

    'UIN newplan 164    * start-2014-20-07
    Private Sub calprm164()
    End Sub

End Class
