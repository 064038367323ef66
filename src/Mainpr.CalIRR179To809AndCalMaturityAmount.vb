Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''IRR calculations
    ' Allow for up to 100 irregular cash flows (vals(0) is time=0)

    Private Sub CalIRR179(ByVal PolTerm, ByVal PPT, ByVal AP, ByVal MatAmt, ByVal SBAMOUNT)
        ' Allow for up to 100 irregular cash flows (vals(0) is time=0)
        ReDim safeHeaven(101)
        ReDim vals(101)

        ' Calcuates the Internal Rate of Return for an irregular set of
        ' cash flows. The values in vals start with vals(0) at time 0
        ' and are spaced one period apart; times with no cash flow must
        ' have zero values. Rate returned as a percent.
        Dim i1 As Short, last_pos As Short, MinMAX As Short
        Dim high_rate As Double, total As Double
        Dim val As Double
        Dim j As Integer, PT As Integer
        Dim k As Short, DUMMY As String


        PT = PolTerm - 1

        ' Premiums are positive and payouts negative. Slots 0 to PolTerm - 1 hold the yearly
        ' premium, and slot PolTerm holds the maturity.
        For j = 0 To PT
            vals(j) = AP
        Next j

        ' Survival benefits come off the premium every fourth year, and the premium-paying term
        ' decides how many there are.
        If PPT = 12 Then
            vals(4) = vals(4) - SBAMOUNT
            vals(8) = vals(8) - SBAMOUNT
        End If
        If PPT = 16 Then
            vals(4) = vals(4) - SBAMOUNT
            vals(8) = vals(8) - SBAMOUNT
            vals(12) = vals(12) - SBAMOUNT
        End If
        If PPT = 20 Then
            vals(4) = vals(4) - SBAMOUNT
            vals(8) = vals(8) - SBAMOUNT
            vals(12) = vals(12) - SBAMOUNT
            vals(16) = vals(16) - SBAMOUNT
        End If

        vals(PolTerm) = 0 - MatAmt
        ' Find the last cash flow.
        last_pos = 0
        ' The scan stops at 100 and the pass writes to last_pos + 1, so PolTerm must stay at 100
        ' or below to keep within the 0 to 101 array.
        For i1 = 0 To 100
            If vals(i1) <> 0 Then last_pos = i1
        Next i1

        ' See if we should be looking for maximum or minimum rates.
        MinMAX = 1

        ' Solve.
        total = 0
        high_rate = 1
        DoSave()

        DUMMY = ""

        ' Each pass raises the trial rate by high_rate and rolls every flow forward one period
        ' into the next slot, so vals(last_pos) ends as the value of all flows at the last period,
        ' at total percent a year. Example: flows 100, 100, -250 at 10 give 100 then 110, so the
        ' second slot is 210, then 231, so the last slot is -19. It is still negative, so the rate
        ' keeps rising.
        Do While MinMAX = 1
            total = total + high_rate
            val = 0
            For i1 = 0 To last_pos
                val = vals(i1) * (1 + total / 100)
                ' This writes into vals as it goes, so each later trial depends on what
                ' BringFromHeaven puts back before the next pass.
                vals(i1 + 1) = vals(i1 + 1) + val
            Next i1

            ' A value exactly zero means total is the rate, and the loop stops at once. Otherwise
            ' a non-negative value means the premiums outgrow the payout, so the step is undone
            ' and cut tenfold. After six cuts the step is 0.000001 and the loop stops. No other
            ' exit exists.
            If vals(last_pos) <> 0 Then
                If vals(last_pos) >= 0 Then
                    ' Decrease the rate.
                    total = total - high_rate
                    high_rate = high_rate / 10
                    k = k + 1
                End If

                If k <= 5 Then
                    BringFromHeaven()
                Else
                    ' Str puts a leading space before a positive number, and Mid keeps six
                    ' characters counting it. For example, 12.345678 becomes " 12.34 %".
                    DUMMY = Str(total)
                    IRR = Mid(DUMMY, 1, 6) & " %"
                    CBirr.CheckState = CheckState.Checked
                    Exit Do
                End If
            Else
                DUMMY = Str(total)
                IRR = Mid(DUMMY, 1, 6) & "%"
                CBirr.CheckState = CheckState.Checked
                Exit Do
            End If
        Loop
    End Sub

    Private Sub CalIRR184(ByVal PolTerm As Double, ByVal ppt As Integer, ByVal AP As Double, ByVal FI As Double, ByVal R4I As Double, ByVal LI As Double)
        ' Allow for up to 100 irregular cash flows (vals(0) is time=0)
        ReDim safeHeaven(101)
        ReDim vals(101)

        ' Calcuates the Internal Rate of Return for an irregular set of
        ' cash flows. The values in vals start with vals(0) at time 0
        ' and are spaced one period apart; times with no cash flow must
        ' have zero values. Rate returned as a percent.
        Dim i1 As Short, last_pos As Short, MinMAX As Short
        Dim high_rate As Double, total As Double
        Dim val As Double
        Dim j As Integer
        Dim k As Short, DUMMY As String

        For j = 0 To ppt - 1
            vals(j) = AP
        Next j

        ' These lines assign rather than subtract, so a premium that falls in the last six slots
        ' is replaced. PolTerm must be at least 5.
        vals(PolTerm - 5) = 0 - FI
        vals(PolTerm - 4) = 0 - R4I
        vals(PolTerm - 3) = 0 - R4I
        vals(PolTerm - 2) = 0 - R4I
        vals(PolTerm - 1) = 0 - R4I
        vals(PolTerm - 0) = 0 - LI

        ' Find the last cash flow.
        last_pos = 0
        For i1 = 0 To 100
            If vals(i1) <> 0 Then last_pos = i1
        Next i1

        MinMAX = 1

        ' Solve.
        total = 0
        high_rate = 1
        DoSave()

        DUMMY = ""

        Do While MinMAX = 1
            total = total + high_rate
            val = 0
            For i1 = 0 To last_pos
                val = vals(i1) * (1 + total / 100)
                vals(i1 + 1) = vals(i1 + 1) + val
            Next i1

            If vals(last_pos) <> 0 Then
                If vals(last_pos) >= 0 Then
                    ' Decrease the rate.
                    total = total - high_rate
                    high_rate = high_rate / 10
                    k = k + 1
                End If

                If k <= 5 Then
                    BringFromHeaven()
                Else
                    DUMMY = Str(total)
                    IRR = Mid(DUMMY, 1, 6) & " %"
                    txtIRR.Text = IRR
                    CBirr.CheckState = CheckState.Checked
                    Exit Do
                End If
            Else
                DUMMY = Str(total)
                IRR = Mid(DUMMY, 1, 6) & "%"
                txtIRR.Text = IRR
                CBirr.CheckState = CheckState.Checked
                Exit Do
            End If
        Loop
    End Sub
    Private Sub calIRR807()
        ' Q.1) NOW, IT IS MOST LIKELY THAT SIGNS HAVE TO BE REVERSED i.e. Maturity Amount in the 10th year BECOMES 
        '         BROKERAGE I.E. NEGATIVE
        '       THEREFORE, WE WILL ENTER ADVANCE PREMIUM AS POSITIVE AND IRR WILL BE CALCULATED.
        Dim AdvancePremiumInIRR As Double
        Dim CappedPremium As Double, TXR2 As Double, TaxAmt As Double
        AdvancePremiumInIRR = 0
        ' The first letter of the mode turns the instalment into a yearly premium. A mode with any
        ' other letter leaves it at 0.
        If Mid(ComboMode.Text, 1, 1) = "H" Then AdvancePremiumInIRR = Val(txtPrm.Text) * 2
        If Mid(ComboMode.Text, 1, 1) = "Q" Then AdvancePremiumInIRR = Val(txtPrm.Text) * 4
        If Mid(ComboMode.Text, 1, 1) = "M" Then AdvancePremiumInIRR = Val(txtPrm.Text) * 12
        If Mid(ComboMode.Text, 1, 1) = "Y" Then AdvancePremiumInIRR = Val(txtPrm.Text) * 1
        If Mid(ComboMode.Text, 1, 1) = "S" Then AdvancePremiumInIRR = Val(txtPrm.Text) * 1

        ' A single premium gets no tax deduction.
        If Mid(ComboMode.Text, 1, 1) <> "S" Then

            CappedPremium = AdvancePremiumInIRR
            ' The tax benefit is counted on at most 100000 of premium. For example, a premium of
            ' 120000 at a rate of 30 gives 30000. Math.Round rounds halves to even.
            If CappedPremium > 100000.0# Then CappedPremium = 100000.0#
            TXR2 = Val(cmbTXR03.Text)
            TaxAmt = Math.Round(CappedPremium * TXR2 / 100.0#)
            ' The tax benefit is deducted only when the sum assured is at least ten times the
            ' yearly premium. For example, 12000 against 150000 qualifies.
            If AdvancePremiumInIRR * 10.0# <= Val(txtSA.Text) Then AdvancePremiumInIRR = AdvancePremiumInIRR - (TaxAmt)

            CalIRR((Val(ComboPolTerm.Text)), (AdvancePremiumInIRR), Val(txtMatAmt.Text))
        Else
            CalIRR_SP((Val(ComboPolTerm.Text)), (AdvancePremiumInIRR), Val(txtMatAmt.Text))
        End If

        txtIRR.Text = IRR
        CBirr.CheckState = CheckState.Checked

    End Sub
    Private Sub calIRR809()
        ' Q.1) NOW, IT IS MOST LIKELY THAT SIGNS HAVE TO BE REVERSED i.e. Maturity Amount in the 10th year BECOMES 
        '         BROKERAGE I.E. NEGATIVE
        '       THEREFORE, WE WILL ENTER ADVANCE PREMIUM AS POSITIVE AND IRR WILL BE CALCULATED.
        Dim AdvancePremiumInIRR As Double
        AdvancePremiumInIRR = Val(txtPrm.Text)
        CalIRR_SP((Val(ComboPolTerm.Text)), (AdvancePremiumInIRR), Val(txtMatAmt.Text))

        txtIRR.Text = IRR
        CBirr.CheckState = CheckState.Checked

    End Sub
    Private Sub CallAllValues812()
        RadioPrm.Checked = False
        RadioMat.Checked = False
        RadioPrm.Enabled = False
        RadioMat.Enabled = False
        RadioSA.Enabled = True
    End Sub

    Private Sub CalMaturityAmount()
        If txtSA.Text = "" Then
            MsgBox("SA Blank")
            txtSA.Focus()
            Exit Sub
        End If
        If txtPlanCode.Text = "165" Then
            calMaturityAmount165()
        Else
            If txtPlanCode.Text <> "162" Then
                ' A bonus rate the user has typed in is kept, and it is looked up only when the
                ' box is blank.
                If txtBonusRate.Text = "" Then CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                If CBIncludeFAB.CheckState <> CheckState.Checked Then
                    txtFABrate.Text = 0
                Else
                    ' The money-back codes, with or without a leading zero, get the money-back
                    ' final-bonus rate to match the 0.6 deduction below.
                    If txtPlanCode.Text = "75" Or txtPlanCode.Text = "075" Or txtPlanCode.Text = "820" Or txtPlanCode.Text = "821" Or txtPlanCode.Text = "93" Or txtPlanCode.Text = "093" Then
                        calculateFABrateMoneyBack()
                    Else
                        CalculateFABrate()
                    End If
                End If
                If CBIncludeFAB.Checked = False Then txtFABrate.Text = "0"
                ' Rates are per 1000 of the sum assured. The bonus is also counted per year of the
                ' term. For example, a sum assured of 100000, bonus 45, term 20 and final bonus 50
                ' give 100000 + 90000 + 5000 = 195000.
                txtMatAmt.Text = Val(txtSA.Text) + ((Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text)) / 1000) + ((Val(txtFABrate.Text) * Val(txtSA.Text)) / 1000)

                ' Money-back plans take off 60% of the sum assured. For 100000 this removes 60000,
                ' which leaves 135000 from the example.
                If txtPlanCode.Text = "75" Or txtPlanCode.Text = "075" Then
                    txtMatAmt.Text = Val(txtMatAmt.Text) - (0.6 * Val(txtSA.Text))
                End If
                If txtPlanCode.Text = "820" Or txtPlanCode.Text = "820" Then
                    txtMatAmt.Text = Val(txtMatAmt.Text) - (0.6 * Val(txtSA.Text))
                End If
                If txtPlanCode.Text = "821" Or txtPlanCode.Text = "821" Then
                    txtMatAmt.Text = Val(txtMatAmt.Text) - (0.6 * Val(txtSA.Text))
                End If
                If txtPlanCode.Text = "93" Or txtPlanCode.Text = "093" Then
                    txtMatAmt.Text = Val(txtMatAmt.Text) - (0.6 * Val(txtSA.Text))
                End If
            Else
                calmaturityamount162()
            End If
        End If
    End Sub
    Private Sub CalMaturityAmount002()
        If txtSA.Text = "" Then
            MsgBox("SA Blank", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, m.strCompany)
            txtSA.Focus()
            Exit Sub
        End If
        'Basic Bonus
        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        CalculateFABrate()

        txtMatAmt.Text = Val(txtSA.Text) + ((Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text)) / 1000) + ((Val(txtFABrate.Text) * Val(txtSA.Text)) / 1000)
    End Sub

    Private Sub Calmaturityamount075()
        If txtBonusRate.Text = "" Then CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        If CBIncludeFAB.CheckState <> CheckState.Checked Then
            txtFABrate.Text = 0
        Else
            calculateFABrateMoneyBack()
        End If
        txtMatAmt.Text = Val(txtSA.Text) + ((Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text)) / 1000) + ((Val(txtFABrate.Text) * Val(txtSA.Text)) / 1000)
        txtMatAmt.Text = Val(txtMatAmt.Text) - (Val(txtSA.Text) * 0.6)
    End Sub

    Private Sub Calmaturityamount106()
        If txtBonusRate.Text = "" Then CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        If CBIncludeFAB.CheckState <> CheckState.Checked Then
            txtFABrate.Text = 0
        Else
            calculateFABrateSurabhi()
        End If

        txtMatAmt.Text = Val(txtSA.Text) + ((Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text)) / 1000) + ((Val(txtFABrate.Text) * Val(txtSA.Text)) / 1000)
        ' Taking off the whole sum assured leaves only the bonus part. In the example above this
        ' would be 95000.
        txtMatAmt.Text = Val(txtMatAmt.Text) - (Val(txtSA.Text))
    End Sub
    Private Sub Calmaturityamount107()
        If txtBonusRate.Text = "" Then CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        If CBIncludeFAB.CheckState <> CheckState.Checked Then
            txtFABrate.Text = 0
        Else
            calculateFABrateSurabhi()
        End If

        txtMatAmt.Text = Val(txtSA.Text) + ((Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text)) / 1000) + ((Val(txtFABrate.Text) * Val(txtSA.Text)) / 1000)
        txtMatAmt.Text = Val(txtMatAmt.Text) - (Val(txtSA.Text))
    End Sub
    Private Sub Calmaturityamount108()
        If txtBonusRate.Text = "" Then CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        If CBIncludeFAB.CheckState <> CheckState.Checked Then
            txtFABrate.Text = 0
        Else
            calculateFABrateSurabhi()
        End If
        txtMatAmt.Text = Val(txtSA.Text) + ((Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text)) / 1000) + ((Val(txtFABrate.Text) * Val(txtSA.Text)) / 1000)
        txtMatAmt.Text = Val(txtMatAmt.Text) - (Val(txtSA.Text))
    End Sub
End Class
