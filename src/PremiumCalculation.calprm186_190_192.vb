' Computes the premium for three plans on the premium form: an adult retirement plan, a pension
' plan with single, yearly or half-yearly payment, and a congenital death-benefit rider. Each
' routine reads dates, plan code, terms, mode and sum assured from the form's controls. It gets a
' per-thousand rate into the shared TPrate field, either through the lookup helpers or, in
' CalPrm192, by querying TPrates192 directly. It then adjusts that rate for mode and sum-assured
' size and writes the rounded premium into the form and into POLICY_MASTER's total. CalAge must
' run before diffyyyy and diffmm are read, and each lookup must run before TPrate is adjusted.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    Private Sub calprm186()
        '---------------------------------------------------adult retirement plan
        ZeroALL()
        ' Only modes whose first letter is Y or H get past this check, so the quarterly and
        ' monthly divisors further down are reached only by other Y- or H-prefixed mode texts.
        If Mid(pmMODE.Text, 1, 1) <> "Y" And Mid(pmMODE.Text, 1, 1) <> "H" Then
            MsgBox("Only Yly/Hly Modes allowed.", vbInformation, u.strCompany)
        Else
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' Age is taken to the nearest birthday: 40 years and 6 months counts as 41, while 40
            ' years and 5 months counts as 40.
            If diffmm >= 6 Then
                Age = diffyyyy + 1
            Else
                Age = diffyyyy
            End If
            EntryAge.Text = Age
            FindTabularPrm186(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
            If pmMODE.Text = "Yearly" Then
                ' Yearly payment earns a 2% reduction on the tabular rate, and half-yearly earns
                ' none; a rate of 100 becomes 98.
                TPrate = TPrate - (TPrate * 2 / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - (0)
            End If

            Dim yprem As Double
            yprem = TPrate
            ' The large-sum rebate is subtracted from the per-thousand rate in bands whose lower
            ' bounds are inclusive. For example, 98 at a sum assured of 400000 becomes 88, giving
            ' a yearly premium of 400000 × 88 / 1000 = 35200.
            If Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) < 300000 Then
                TPrate = TPrate - 7.5
            End If

            If Val(PMSumAssured.Text) >= 300000 And Val(PMSumAssured.Text) < 500000 Then
                TPrate = TPrate - 10
            End If

            If Val(PMSumAssured.Text) >= 500000 And Val(PMSumAssured.Text) < 1000000 Then
                TPrate = TPrate - 12.5
            End If

            If Val(PMSumAssured.Text) >= 1000000 Then
                TPrate = TPrate - 15
            End If

            If pmMODE.Text = "Yearly" Then
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
            ElseIf pmMODE.Text = "Half Yearly" Then
                ' Dividing by 2000 instead of 1000 halves the annual per-thousand amount for each
                ' half-yearly instalment.
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
            ElseIf pmMODE.Text <> "Quarterly" Then
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0)
            Else
                txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
            End If

            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
            '---------------------------fro Subsequent prm
            FindTabularPrm186S(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
            If pmMODE.Text = "Yearly" Then
                TPrate = TPrate - (TPrate * 2 / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - (0)
            End If

            ' These rebates depend on the premium term, and only terms 3, 4 and 5 get one; any
            ' other term leaves the rate unchanged after the mode adjustment.
            If (Val(pmpremiumterm.Text) = 3) Then
                If Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) < 300000 Then
                    TPrate = TPrate - 3.75
                End If
                If Val(PMSumAssured.Text) >= 300000 And Val(PMSumAssured.Text) < 500000 Then
                    TPrate = TPrate - 5
                End If
                If Val(PMSumAssured.Text) >= 500000 And Val(PMSumAssured.Text) < 1000000 Then
                    TPrate = TPrate - 6.25
                End If
                If Val(PMSumAssured.Text) >= 1000000 Then
                    TPrate = TPrate - 7.5
                End If
            End If

            If (Val(pmpremiumterm.Text) = 4) Then
                If Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) < 300000 Then
                    TPrate = TPrate - 2.5
                End If
                If Val(PMSumAssured.Text) >= 300000 And Val(PMSumAssured.Text) < 500000 Then
                    TPrate = TPrate - 3.3
                End If
                If Val(PMSumAssured.Text) >= 500000 And Val(PMSumAssured.Text) < 1000000 Then
                    TPrate = TPrate - 4.15
                End If
                If Val(PMSumAssured.Text) >= 1000000 Then
                    TPrate = TPrate - 5
                End If
            End If

            If (Val(pmpremiumterm.Text) = 5) Then
                If Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) < 300000 Then
                    TPrate = TPrate - 1.8
                End If
                If Val(PMSumAssured.Text) >= 300000 And Val(PMSumAssured.Text) < 500000 Then
                    TPrate = TPrate - 2.5
                End If
                If Val(PMSumAssured.Text) >= 500000 And Val(PMSumAssured.Text) < 1000000 Then
                    TPrate = TPrate - 3.1
                End If
                If Val(PMSumAssured.Text) >= 1000000 Then
                    TPrate = TPrate - 3.75
                End If
            End If

            Dim Yearly_Premium As Integer = 0
            If (pmMODE.Text = "Yearly") Then
                ' Math.Round returns a Double, which is then narrowed into the Integer
                ' Yearly_Premium.
                Yearly_Premium = Math.Round(Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0))
            ElseIf pmMODE.Text <> "Half Yearly" Then
                If pmMODE.Text <> "Quarterly" Then
                    Yearly_Premium = Math.Round(Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0))
                Else
                    Yearly_Premium = Math.Round(Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0))
                End If
            Else
                Yearly_Premium = Math.Round(Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0))
            End If
            MsgBox("Subsequent Year Premium :  " & Yearly_Premium.ToString, vbInformation, u.strCompany)
            '------------------------------------
            If ((Val(txtBasicSAModalPremium.Text) < 0) Or (Val(txtTotalModalPremium.Text) < 0)) Then
                MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                txtTotalModalPremium.Text = ""
                txtBasicSAModalPremium.Text = ""
            End If
            cbAB.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Uses Boolean flags and a Do loop to decide which steps run. mode marks a valid half-yearly
    ''' request, smode marks a rejected mode, and strPrmCal marks the second pass, which only
    ''' validates.
    ''' </summary>
    Private Sub calprm190()
        '----------------------------LIfe line Pension Plus Plan(hkp)
        Dim strPrmCal As Boolean = False
        Dim mode As Boolean = False
        Dim smode As Boolean = False
        Do
            ' On the first pass nothing runs unless the plan code is "190". A different code
            ' leaves mode False, and the loop exits at once.
            If strPrmCal Or pmPLANCODE.Text = "190" Then
                If Not strPrmCal And (Mid(pmMODE.Text, 1, 1) = "Q" Or Mid(pmMODE.Text, 1, 1) = "M") Then
                    MsgBox("Qly and Mly modes not allowed.", vbInformation, u.strCompany)
                    smode = True
                Else
                    If Not strPrmCal Then
                        ' Single premium looks up the rate with a premium term of 1. A sum assured
                        ' of at least 10000000 takes 0.5 off the per-thousand rate, and the result
                        ' is written to the basic, total and POLICY_MASTER fields.
                        If pmMODE.Text = "Single" Then
                            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                            If diffmm >= 6 Then
                                Age = diffyyyy + 1
                            Else
                                Age = diffyyyy
                            End If
                            EntryAge.Text = Age
                            FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), 1)
                            If Val(PMSumAssured.Text) >= 10000000 Then
                                TPrate = TPrate - 0.5
                            End If
                            txtBasicSAModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 1000), 0)
                            txtTotalModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 1000), 0)
                            POLICY_MASTER.txtTotalModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 1000), 0)
                        Else
                            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                            If diffmm >= 6 Then
                                Age = diffyyyy + 1
                            Else
                                Age = diffyyyy
                            End If
                            EntryAge.Text = Age
                            FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                            If pmMODE.Text = "Yearly" Then
                                TPrate = TPrate - 0
                            ElseIf pmMODE.Text = "Half Yearly" Then
                                ' Half-yearly is loaded by 2%, so a rate of 50 becomes 51.
                                TPrate = TPrate + (TPrate * 2 / 100)
                            End If
                            If pmMODE.Text <> "Yearly" Then
                                ' Any mode other than Yearly, Half Yearly or Single sets smode,
                                ' which skips validation and then leaves the loop.
                                mode = (pmMODE.Text = "Half Yearly")
                                If Not mode Then
                                    MsgBox("Incorrect Mode", MsgBoxStyle.Information, u.strCompany)
                                    smode = True
                                End If
                            Else
                                txtTotalModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 1000), 0)
                            End If
                        End If
                    End If
                    ' On the first pass this runs only when mode is False. Yearly and Single reach
                    ' validation here, while Half Yearly defers it to the second pass.
                    If strPrmCal Or Not mode Then
                        If strPrmCal Or Not smode Then
                            strPrmCal = False
                            If ((Val(txtBasicSAModalPremium.Text) < 0) Or (Val(txtTotalModalPremium.Text) < 0)) Then
                                MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                                txtTotalModalPremium.Text = ""
                                txtBasicSAModalPremium.Text = ""
                            End If
                        End If
                    End If
                End If
            End If
            If Not mode Then
                smode = False
                Exit Do
            End If
            mode = False
            ' Half-yearly premium: with a rate of 51 and a sum assured of 200000, 200000 × 51 /
            ' 2000 = 5100. Setting strPrmCal makes the loop run once more, which skips the
            ' calculation, runs the negative check and exits because mode is now False.
            txtTotalModalPremium.Text = Math.Round((Val(PMSumAssured.Text) * TPrate / 2000), 0)
            strPrmCal = True
        Loop While strPrmCal
    End Sub

    Private Sub CalPrm192()
        Dim miG As Boolean = False
        Dim mode As Boolean = False
        '----------------------------Congenital DB rider



        pmMODE.SelectedIndex = 0
        cbTRsa.Text = "Congenital DB rider"
        Dim plcd As String
        '-----------------Calculation start
        plcd = "192"
        Dim term, prterm, entAge As Integer
        Dim SA As Double
        ' The terms are assigned from text by implicit String-to-Integer conversion, so these
        ' boxes must hold numeric text.
        term = pmpolicyterm.Text
        prterm = pmpremiumterm.Text
        entAge = 0
        SA = Val(PMSumAssured.Text)

        Dim sqlQ As String
        Dim mprem As Double = 0
        If (plcd = "192") Then
            entAge = Math.Round(Val(EntryAge.Text))
        End If
        ' OleDb placeholders are positional, so the parameters must be added in the same order as
        ' the "?" marks: term first, then age.
        sqlQ = "select rate from TPrates192 where   term =?  and age=?"
        Dim sqlcn As New OleDb.OleDbConnection(u.strConnXLDB)
        If sqlcn.State = ConnectionState.Closed Then sqlcn.Open()
        Dim sqlcmd As New OleDb.OleDbCommand(sqlQ, sqlcn)
        sqlcmd.Parameters.AddWithValue("@term", term)
        sqlcmd.Parameters.AddWithValue("@age", entAge)
        Dim sqldr As OleDb.OleDbDataReader
        sqldr = sqlcmd.ExecuteReader
        sqldr.Read()
        TPrate = 0
        ' When no row matches the term and age, TPrate stays 0. The premium then comes only from
        ' the negative offer-rate term.
        If sqldr.HasRows Then
            TPrate = sqldr("rate")
        End If
        sqlcn.Close()
        sqlcn.Dispose()
        sqlcn = Nothing
        sqlcmd.Dispose()
        sqlcmd = Nothing


        Dim reduced_offer_rate, offer_rate As Double
        Dim cirsa, trsa As Double
        Dim cirprm, trprm As Double
        Dim no_of_units As Integer = 0

        reduced_offer_rate = 0
        offer_rate = 0
        ' The offer rate is a flat deduction per thousand: 2 for sums from 100000 to below 500000,
        ' 4 from 500000 upward, and 0 below 100000.
        If SA >= 100000 And SA < 500000 Then
            offer_rate = 2
        ElseIf SA >= 500000 Then
            offer_rate = 4
        End If

        no_of_units = 1
        reduced_offer_rate = 0
        ' For example, with a rate of 10 and a sum assured of 200000, (10 − 0 − 2) × 200000 / 1000
        ' = 1600. Because there is one unit, the division leaves the amount unchanged before
        ' rounding.
        mprem = (TPrate - (TPrate * reduced_offer_rate / 100) - offer_rate) * SA / 1000
        mprem = Math.Round(mprem / no_of_units)

        ' Accident benefit SA is prefilled with the basic sum assured, so it can only be blank
        ' here when the basic sum assured box is blank.
        txtABsa.Text = PMSumAssured.Text

        If cbAB.Checked = False Then
            txtABsa.Text = ""
            txtABprm.Text = ""
            cbAB.Checked = False
            txtABprm.Text = ""
        Else
            If Val(EntryAge.Text) <= 17 Then
                cbAB.Checked = False
                txtABsa.Text = ""
                txtABprm.Text = ""
            Else
                If txtABsa.Text <> "" Then
                    ' miG flags an accident benefit SA that is not a multiple of 1000. Such a
                    ' value skips the limits below and all premium totals, and is corrected in the
                    ' loop at the end.
                    miG = (Val(txtABsa.Text) Mod 1000) > 0

                    If Not miG Then
                        ' The limits are applied in order: minimum 50000, then at most the basic
                        ' sum assured, then at most 5000000. A basic sum assured of 30000
                        ' therefore ends at 30000, because the later cap overrides the minimum.
                        If Val(txtABsa.Text) < 50000 Then
                            txtABsa.Text = "50000"
                        End If
                        If Val(txtABsa.Text) > Val(PMSumAssured.Text) Then
                            txtABsa.Text = PMSumAssured.Text
                        End If
                        If Val(txtABsa.Text) > 5000000 Then
                            txtABsa.Text = "5000000"
                        End If
                        ' Accident benefit costs 1 per thousand of its SA, so an SA of 60000 gives
                        ' 60.
                        txtABprm.Text = Val(txtABsa.Text) / 1000
                    End If
                Else
                    MsgBox("Accident Benefit SA Blank", MsgBoxStyle.Information, u.strCompany)
                    txtABsa.Focus()
                    mode = True
                End If
            End If
        End If

        If (Not miG) Then
            If (Not mode) Then

                cirsa = PMSumAssured.Text
                cirprm = 0

                If cbCIR.Checked = False Then
                    txtCIRsa.Text = ""
                    txtCIRprm.Text = ""
                Else
                    FindCIRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), 100)
                    ' The CIR sum assured is capped at 500000 and rounded down to a multiple of
                    ' 10000, so 236000 becomes 230000. The CIR rate then gets 2% off.
                    If cirsa > 500000 Then cirsa = 500000
                    cirsa = (cirsa - (cirsa Mod 10000))
                    cirprm = 0
                    reduced_offer_rate = 2 / 100  '@2% off on CIR
                    CIRate = CIRate - (CIRate * 0.02)
                    txtCIRsa.Text = cirsa
                    txtCIRprm.Text = Math.Round(((cirsa * CIRate) / 1000))
                End If
                trprm = 0

                If cbTRsa.Checked = False Then
                    txtTRSA.Text = ""
                    txtTRprm.Text = ""
                Else

                    trsa = Val(PMSumAssured.Text)
                    ' The term rider covers at most 500000 and nothing above entry age 35. It is
                    ' charged 2.5 per thousand, so 400000 gives 1000.
                    If trsa > 500000 Then
                        trsa = 500000
                    End If
                    If Val(EntryAge.Text) > 35 Then
                        trsa = 0
                    End If
                    trprm = ((trsa * 2.5) / 1000)
                    txtTRSA.Text = trsa
                    txtTRprm.Text = trprm
                End If

                cbPWB.Checked = False
                txtPWBsa.Text = ""
                txtPWBprm.Text = ""

                '----------------------------
                txtBasicSAModalPremium.Text = mprem
                ' Unchecked riders have their premium boxes cleared, and Val of an empty box is 0,
                ' so they add nothing to the total.
                txtTotalModalPremium.Text = mprem + trprm + Val(txtCIRprm.Text) + Val(txtABprm.Text)
                POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
            End If
        End If
        ' This runs at most once in effect. If miG is set, it rounds the accident benefit SA down
        ' to a multiple of 1000 (52500 becomes 52000), clears miG and loops back to exit. The
        ' premiums are not recalculated within this call.
        Do
            If Not miG Then
                mode = False
                Exit Do
            End If
            miG = False
            MsgBox("Accident Benefit SA made multiple of 1000", MsgBoxStyle.Information, u.strCompany)
            txtABsa.Text = Val(txtABsa.Text) - (Val(txtABsa.Text) Mod 1000)
        Loop

        '----------------------------
    End Sub

End Class
