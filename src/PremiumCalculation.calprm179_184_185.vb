' Computes modal premiums for plans 179, 184 and 185 from this form's entry fields and writes the
' results into its premium text boxes. Each method gets an entry age from CalAge, which leaves
' diffyyyy and diffmm set. It then looks up a tabular rate that leaves TPrate set, adjusts that
' rate for payment mode and sum assured, and scales it to the chosen mode. Plan 179 can add the AB
' rider and clears every other rider, while plans 184 and 185 look up a PWB rate from the
' proposer's age and premium term and add that rider. On the normal path the total is copied into
' POLICY_MASTER's total box.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rejects Single mode; for any other mode prices the basic cover per 1000 of sum assured and
    ''' optionally the AB rider, clearing the other riders.
    ''' </summary>
    Private Sub calprm179()
        Dim SA As Double
        If Not pmMODE.Text = "Single" Then
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' Entry age is rounded to the nearer birthday: 30 years and 6 or more months gives 31,
            ' while 30 years 5 months gives 30.
            If diffmm >= 6 Then
                Age = diffyyyy + 1
            Else
                Age = diffyyyy
            End If
            EntryAge.Text = Age
            ' Uses the plan 179 table lookup; the adjustments below all work on the TPrate it
            ' leaves behind, so they must follow it.
            FindTabularPrm179(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
            ' Mode loading on the rate per 1000: Yearly is 2% off, Half Yearly 1% off, Monthly -
            ' Ordinary 5% on, and every other mode is unchanged. A rate of 50 becomes 49 yearly or
            ' 52.5 under Monthly - Ordinary.
            If pmMODE.Text = "Yearly" Then
                TPrate = TPrate - (TPrate * 2 / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - (TPrate * 1 / 100)
            ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                TPrate = TPrate + (TPrate * 5 / 100)
            End If
            ' The sum assured rebate comes off the already loaded rate: 100000 to 199999 takes 5
            ' off, 200000 and above takes 7.5. With a yearly rate of 49 and a sum assured of
            ' 150000, the rate becomes 44.
            If Val(PMSumAssured.Text) >= 100000 And Val(PMSumAssured.Text) < 200000 Then
                TPrate = TPrate - 5
            ElseIf Val(PMSumAssured.Text) >= 200000 Then
                TPrate = TPrate - 7.5
            End If
            ' The rate is annual per 1000, so the divisor also splits it into instalments: 1000
            ' yearly, 2000 half yearly, 4000 quarterly and 12000 for every other mode. The example
            ' above gives 150000 × 44 / 1000 = 6600 a year. Math.Round with 0 digits rounds halves
            ' to the even whole number.
            If pmMODE.Text = "Yearly" Then
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 1000, 0)
            ElseIf pmMODE.Text = "Half Yearly" Then
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 2000, 0)
            ElseIf Not pmMODE.Text = "Quarterly" Then
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 12000, 0)
            Else
                txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate) / 4000, 0)
            End If
            ' AB cover equals the sum assured capped at 5000000, priced at 1 per 1000 a year and
            ' split by the same divisors. A sum assured of 6000000 is capped to 5000000, giving
            ' 5000 yearly or 5000000 / 12000 = 416.67, which rounds to 417, monthly.
            If cbAB.Checked Then
                SA = Val(PMSumAssured.Text)
                If SA > 5000000 Then
                    SA = 5000000
                End If
                txtABsa.Text = SA

                ' At entry age 17 or below the rider is dropped entirely: its boxes are emptied
                ' and its checkbox unchecked, so the total adds nothing for it.
                If Age <= 17 Then
                    txtABprm.Text = ""
                    txtABsa.Text = ""
                    cbAB.Checked = False
                ElseIf pmMODE.Text = "Yearly" Then
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 1000), 0)
                ElseIf pmMODE.Text = "Half Yearly" Then
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 2000), 0)
                ElseIf Not pmMODE.Text = "Quarterly" Then
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 12000), 0)

                Else
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 4000), 0)
                End If
            End If

            ' Plan 179 carries no CIR, TR or PWB rider here, so those are unchecked and their
            ' amounts blanked before totalling.
            cbCIR.Checked = False
            cbTRsa.Checked = False
            cbPWB.Checked = False
            txtCIRsa.Text = ""
            txtTRSA.Text = ""
            txtPWBsa.Text = ""
            txtCIRprm.Text = ""
            txtTRprm.Text = ""
            txtPWBsa.Text = ""
            txtPWBprm.Text = ""
            ' Val of an empty AB premium is 0, so without AB the total is just the basic premium.
            txtTotalModalPremium.Text = Math.Round((Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text)))
            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
        Else
            ' Single mode leaves the premium boxes blank and returns focus to the mode selector;
            ' POLICY_MASTER is not updated on this path.
            MsgBox("Single Premium not available.", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
            txtTotalModalPremium.Text = "" : txtBasicSAModalPremium.Text = "" : txtABsa.Text = "" : txtABprm.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Prices plan 184 for every mode except Single and Monthly - Ordinary, then attaches the PWB
    ''' rider, whose rate depends on the proposer's age band and the premium term.
    ''' </summary>
    Private Sub calprm184()
        ' Matches on the first three characters, so any mode text beginning with Sin is refused.
        If Mid(pmMODE.Text, 1, 3) = "Sin" Then
            MsgBox("Single Premium not available in plan 184.", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
        ElseIf Not pmMODE.Text = "Monthly - Ordinary" Then
            'Call calculate age
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' Unlike plan 179, entry age here is completed years only, with no rounding up on
            ' months.
            Age = diffyyyy
            EntryAge.Text = Age
            'Find Tabular Premium
            FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
            ' Same mode loading as plan 179, except that Monthly - SSS and every other mode keep
            ' the rate as it is.
            If pmMODE.Text = "Yearly" Then
                TPrate = TPrate - (TPrate * 2 / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - (TPrate * 1 / 100)
            ElseIf pmMODE.Text = "Monthly - SSS" Then
                TPrate = TPrate - 0
            End If
            ' Rebates are smaller than in plan 179: 300000 to 499999 takes 1.5 off, 500000 and
            ' above takes 2. Yearly with a table rate of 40 and a sum assured of 400000 gives
            ' 39.2, then 37.7, and a premium of 400000 × 37.7 / 1000 = 15080.
            If Val(PMSumAssured.Text) >= 300000 And Val(PMSumAssured.Text) < 500000 Then
                TPrate = TPrate - 1.5
            ElseIf Val(PMSumAssured.Text) >= 500000 Then
                TPrate = TPrate - 2
            End If
            ' The total is first set equal to the basic premium and is overwritten once the PWB
            ' premium is known.
            If pmMODE.Text = "Yearly" Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
            ElseIf pmMODE.Text = "Half Yearly" Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
            ElseIf Not pmMODE.Text = "Quarterly" Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0)
            Else
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
            End If
            ' This check runs after the basic premium is already shown, so leaving here keeps the
            ' basic figures on this form while POLICY_MASTER is left unchanged.
            If txtPropAge.Text = "" Then
                MsgBox("Please enter proposer's age.", MsgBoxStyle.Information, u.strCompany)
                txtPropAge.Focus()
                Exit Sub
            End If

            If IsNumeric(txtPropAge.Text) Then

                ' Assigning Val's Double to an Integer rounds to the nearest whole number, with
                ' halves going to even, so an entry such as 25.6 is treated as 26.
                Dim propage As Integer = Val(txtPropAge.Text)
                Dim propterm As Integer = Val(pmpremiumterm.Text)
                Dim aaa As Integer = propage

                Dim str As String = ""
                ' The age band picks the rate column: under 26, 26 to 30, 31 to 35, 36 to 40, 41
                ' to 45, and over 45, which uses age4650 for every higher age. The row is chosen
                ' by a duration equal to the premium term.
                If aaa < 26 Then
                    str = "select age025  as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 25 And aaa < 31 Then
                    str = "select age2630 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 30 And aaa < 36 Then
                    str = "select age3135 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 35 And aaa < 41 Then
                    str = "select age3640 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 40 And aaa < 46 Then
                    str = "select age4145 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 45 Then
                    str = "select age4650 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm

                End If

                Dim rates2 As Double
                Dim XLcon As New OleDb.OleDbConnection(u.strConnXLDB)
                If XLcon.State = ConnectionState.Open Then XLcon.Close()
                XLcon.Open()
                Dim XLcmd As New OleDb.OleDbCommand(str, XLcon)
                Dim XLdbr As OleDb.OleDbDataReader
                ' Only the first row is used, and a row for the premium term has to exist because
                ' the value is read without checking Read's result. The alias PWBrate is found
                ' under the name pwbrate because the reader's column lookup falls back to a
                ' case-insensitive match.
                XLdbr = XLcmd.ExecuteReader
                XLdbr.Read()
                rates2 = 0

                rates2 = (XLdbr("pwbrate"))
                XLcon.Close()
                XLcon.Dispose()
                XLcon = Nothing
                XLcmd.Dispose()
                XLcmd = Nothing

                ' For this plan PWB is always set on and AB off, so the block below always runs.
                cbPWB.Checked = True
                cbAB.Checked = False

                If cbPWB.Checked Then
                    Dim PWBSA As Double
                    ' PWB is priced on the rounded basic modal premium, not on the sum assured, at
                    ' the rate per 100 of that premium, less 2% yearly or 1% half yearly. A basic
                    ' premium of 15080 with a rate of 3 gives 15080 × 3 × 0.98 / 100 = 443.35, so
                    ' 443, and a total of 15523.
                    PWBSA = txtBasicSAModalPremium.Text
                    If pmMODE.Text = "Yearly" Then
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2 * (98 / 100)) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2 * (99 / 100)) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    ElseIf Not pmMODE.Text = "Quarterly" Then
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    Else
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    End If
                End If
            Else
                MsgBox("Proposer's age invalid.", MsgBoxStyle.Information, u.strCompany)
                txtPropAge.Focus()
                Exit Sub
            End If
            ' The total reaches POLICY_MASTER before the sign check, so a negative result is
            ' cleared only on this form.
            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
            If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                txtTotalModalPremium.Text = ""
                txtBasicSAModalPremium.Text = ""
            End If
        Else
            MsgBox("Monthly Ordinary Mode not avilable in this plan.", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps, rates, bands and rounding as calprm184 and differs only in the plan
    ''' number in the Single mode message, so the two stay in step only when edited together.
    ''' </summary>
    Private Sub calprm185()

        If Mid(pmMODE.Text, 1, 3) = "Sin" Then
            MsgBox("Single Premium not available in plan 185.", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
        ElseIf Not pmMODE.Text = "Monthly - Ordinary" Then
            'Call calculate age
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' Completed years only, as in plan 184.
            Age = diffyyyy
            EntryAge.Text = Age
            'Find Tabular Premium
            FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
            If pmMODE.Text = "Yearly" Then
                TPrate = TPrate - (TPrate * 2 / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - (TPrate * 1 / 100)
            ElseIf pmMODE.Text = "Monthly - SSS" Then
                TPrate = TPrate - 0
            End If
            ' Same 1.5 and 2 rebates as plan 184.
            If Val(PMSumAssured.Text) >= 300000 And Val(PMSumAssured.Text) < 500000 Then
                TPrate = TPrate - 1.5
            ElseIf Val(PMSumAssured.Text) >= 500000 Then
                TPrate = TPrate - 2
            End If
            ' Same divisors as every other method: 1000, 2000, 4000, and 12000 for modes other
            ' than Yearly, Half Yearly and Quarterly.
            If pmMODE.Text = "Yearly"  Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
            ElseIf pmMODE.Text = "Half Yearly"  Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
            ElseIf Not pmMODE.Text = "Quarterly" Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0)
            Else
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
            End If

            ' An empty proposer age ends the method with the basic premium shown and POLICY_MASTER
            ' untouched.
            If txtPropAge.Text = "" Then
                MsgBox("Please enter proposer's age.", MsgBoxStyle.Information, u.strCompany)
                txtPropAge.Focus()
                Exit Sub
            End If

            If IsNumeric(txtPropAge.Text) Then

                Dim propage As Integer = Val(txtPropAge.Text)
                Dim propterm As Integer = Val(pmpremiumterm.Text)
                Dim aaa As Integer = propage

                Dim str As String = ""
                ' Reads from the same PWBrates184and185 table and age bands as plan 184, keyed by
                ' duration equal to the premium term.
                If aaa < 26 Then
                    str = "select age025  as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 25 And aaa < 31 Then
                    str = "select age2630 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 30 And aaa < 36 Then
                    str = "select age3135 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 35 And aaa < 41 Then
                    str = "select age3640 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 40 And aaa < 46 Then
                    str = "select age4145 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm
                ElseIf aaa > 45 Then
                    str = "select age4650 as PWBrate " & _
                          "from PWBrates184and185  " & _
                          "where duration =" & propterm

                End If

                Dim rates2 As Double
                Dim XLcon As New OleDb.OleDbConnection(u.strConnXLDB)
                If XLcon.State = ConnectionState.Open Then XLcon.Close()
                XLcon.Open()
                Dim XLcmd As New OleDb.OleDbCommand(str, XLcon)
                Dim XLdbr As OleDb.OleDbDataReader
                XLdbr = XLcmd.ExecuteReader
                ' A matching row must exist, since the column is read without checking Read's
                ' result.
                XLdbr.Read()
                rates2 = 0

                rates2 = (XLdbr("pwbrate"))

                XLcon.Close()
                XLcon.Dispose()
                XLcon = Nothing
                XLcmd.Dispose()
                XLcmd = Nothing
                cbPWB.Checked = True
                cbAB.Checked = False

                If cbPWB.Checked Then
                    Dim PWBSA As Double
                    ' The basic modal premium text is converted to a Double here and carries the
                    ' mode rebate of 2% yearly or 1% half yearly, as in plan 184.
                    PWBSA = txtBasicSAModalPremium.Text
                    If pmMODE.Text = "Yearly"  Then
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2 * (98 / 100)) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    ElseIf pmMODE.Text = "Half Yearly"  Then
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2 * (99 / 100)) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    ElseIf Not pmMODE.Text = "Quarterly" Then
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    Else
                        txtPWBprm.Text = Math.Round(((PWBSA * rates2) / 100), 0)
                        txtTotalModalPremium.Text = Math.Round(Val(txtBasicSAModalPremium.Text) + Val(txtPWBprm.Text))
                    End If
                End If
            Else
                MsgBox("Proposer's age invalid.", MsgBoxStyle.Information, u.strCompany)
                txtPropAge.Focus()
                Exit Sub
            End If
            ' As in plan 184, the total is copied before the negative check, which then blanks
            ' only this form's boxes.
            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
            If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                txtTotalModalPremium.Text = ""
                txtBasicSAModalPremium.Text = ""
            End If
        Else
            MsgBox("Monthly Ordinary Mode not avilable in this plan.", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
        End If

    End Sub
End Class
