''' <summary>
''' Works out a pension plan in three stages. First, the required monthly pension is grown by
''' inflation over the waiting years. Next, that inflated amount is discounted over the pension
''' duration at the return rate to give the corpus needed. Last, the corpus becomes the deposit
''' needed per year, half-year, quarter, month and week, plus a single lump sum, at the deposit
''' interest rate. Each stage writes a text box that the next stage reads, so the inflation, return
''' and interest TextChanged handlers must run in that order. The recalculate button checks the
''' inputs and drives this chain, while the KeyPress handlers limit which keys the boxes accept.
''' </summary>
Public Class frmFixDurationPension

    ''' <summary>
    ''' Setting these defaults fires each box's TextChanged handler while the amount and year boxes
    ''' are still empty. Val reads those boxes as 0, so the inflated amount and corpus show 0, and
    ''' the instalment boxes are not touched.
    ''' </summary>
    Private Sub frmFixDurationPension_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            txtInflationRate.Text = "3.5"
            txtReturnRate.Text = "7.5"
            txtIntRate.Text = "9"
        End With
    End Sub

    ''' <summary>
    ''' Checks the inputs in screen order and stops at the first blank one, moving focus there. Only
    ''' text that is exactly empty fails, so a space passes here and Val later reads it as 0.
    ''' </summary>
    Private Sub cmdReCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReCal.Click
        If txtMlyPenReqd.Text = "" Then
            MsgBox("Monthly Pension cannot be blank")
            txtMlyPenReqd.Focus()
        ElseIf txtPensionDuration.Text = "" Then
            MsgBox("Pension Duration cannot be blank")
            txtPensionDuration.Focus()
        ElseIf txtAfterYears.Text = "" Then
            MsgBox("Years cannot be blank")
            txtAfterYears.Focus()
        ElseIf txtInflationRate.Text = "" Then
            MsgBox("Inflation Rate cannot be blank")
            txtInflationRate.Focus()
        ElseIf txtReturnRate.Text = "" Then
            MsgBox("Return Rate cannot be blank")
            txtReturnRate.Focus()
        ElseIf txtIntRate.Text <> "" Then
            ' Runs the stages in dependency order: inflation fills the inflated monthly amount,
            ' return reads it to fill the corpus, and interest reads the corpus to fill the
            ' instalments. The inflation handler already calls the other two, so they run again
            ' here on the same inputs.
            txtInflationRate_TextChanged(txtInflationRate, New System.EventArgs)
            txtReturnRate_TextChanged(txtReturnRate, New System.EventArgs)
            txtIntRate_TextChanged(txtIntRate, New System.EventArgs)
        Else
            MsgBox("Interest Rate on deposit cannot be blank")
            txtIntRate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lets through only backspace (code 8) and the digits 0 to 9 (codes 48 to 57); every other
    ''' key, including the decimal point and Enter, is discarded by setting Handled.
    ''' </summary>
    Private Sub txtAfterYears_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAfterYears.KeyPress
        Dim result As Boolean
        result = IIf(Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57), True, False)
        If Not result Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtInflationRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInflationRate.KeyPress
        Dim blnFirstDecimalPointEntered As Boolean = False
        Dim blnValidDigit As Boolean = False
        Dim blnDecimalValue As Boolean = False
        If Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 46 Then
            blnValidDigit = IIf(Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57, True, False)
            If blnValidDigit = False Then
                blnDecimalValue = False
                blnFirstDecimalPointEntered = True
            End If
        End If
        If Not (blnValidDigit = False AndAlso blnFirstDecimalPointEntered = True) Then
            blnValidDigit = False
            blnDecimalValue = True
        End If
        blnFirstDecimalPointEntered = False
        If Not blnDecimalValue Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' This assignment comes last, so the key event ends with the value returned by
        ' ModuleEP2.z.NumbersOnly for this key and box; a True value discards the key.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtInflationRate)
    End Sub

    ''' <summary>
    ''' Grows the required monthly pension by compound annual inflation over the waiting years,
    ''' rounded to a whole amount: 10000 at 3.5% for 10 years gives 10000 × 1.035^10 ≈ 14105.99,
    ''' shown as 14106. It then reruns the return and interest stages, since both depend on this
    ''' figure.
    ''' </summary>
    Private Sub txtInflationRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInflationRate.TextChanged
        Dim dbInflation As Double = Val(txtInflationRate.Text)
        ' Val returns a Double that is converted to Int16 here; a blank years box gives 0, so the
        ' power is 1 and the amount equals the pension entered.
        Dim iYear As Int16 = Val(txtAfterYears.Text)
        txtMlyAmtAfterInflation.Text = Math.Round(Val(txtMlyPenReqd.Text) * ((1 + (dbInflation / 100)) ^ iYear), 0)
        txtReturnRate_TextChanged(txtReturnRate, New System.EventArgs)
        txtIntRate_TextChanged(txtIntRate, New System.EventArgs)
    End Sub

    Private Sub txtIntRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIntRate.KeyPress
        Dim blnFirstDecimalPointEntered As Boolean = False
        Dim blnValidDigit As Boolean = False
        Dim blnDecimalValue As Boolean = False
        If Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 46 Then
            blnValidDigit = IIf(Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57, True, False)
            If blnValidDigit = False Then
                blnDecimalValue = False
                blnFirstDecimalPointEntered = True
            End If
        End If
        If Not (blnValidDigit = False AndAlso blnFirstDecimalPointEntered = True) Then
            blnValidDigit = False
            blnDecimalValue = True
        End If
        blnFirstDecimalPointEntered = False
        If Not blnDecimalValue Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' As in the inflation box, the final Handled value comes from ModuleEP2.z.NumbersOnly for
        ' this box.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtIntRate)
    End Sub

    ''' <summary>
    ''' For each deposit frequency, finds by trial a per-unit deposit x. Depositing x at the start
    ''' of each of n periods, with every deposit compounding at the period rate to the end, must
    ''' grow to 1; the instalment shown is x times the corpus. When the years box is 0 or blank
    ''' nothing is recalculated, and the output boxes keep their previous values.
    ''' </summary>
    Private Sub txtIntRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntRate.TextChanged
        Dim i As Int16
        Dim xTotal As Double = 0
        Dim wanted As Double = 1
        Dim inc As Int16 = 0
        Dim done As Int16 = 0
        Dim myInc As Double = 1
        Dim counter As Int16 = 0
        ' The search starts at x = 1, which for a positive term and non-negative rate already
        ' reaches or passes the target of 1. The first pass therefore steps straight down to 0.1
        ' and begins refining.
        xTotal = xTotal + myInc
        Dim lTotal As Double = 0
        Dim xhPeriods As Int16 = Val(txtAfterYears.Text)
        Dim iRate As Double = Val(txtIntRate.Text)

        If xhPeriods <> 0 Then
            Do
                If done = 0 Then
                    i = xhPeriods
                    Do
                        ' Future value of the trial deposit: the sum of xTotal × (1 + rate/100)^i
                        ' for i from the term down to 1, so each deposit earns at least one period
                        ' of interest.
                        lTotal = lTotal + (xTotal * ((1 + (iRate / 100)) ^ i))
                        i = i - 1
                    Loop While i > 0
                    ' Digit-by-digit search: while the total stays at or below 1, x grows by the
                    ' current step. On an overshoot it steps back, divides the step by 10 and
                    ' moves forward again. After the seventh overshoot, at a step of 0.000001, it
                    ' exits with x at the first value above the target. Example: 1 year at 9%
                    ' needs 1/1.09 = 0.9174311..., and the search ends on 0.917432, since 0.917431
                    ' × 1.09 is just under 1.
                    If lTotal <> wanted Then
                        If lTotal <= wanted Then
                            xTotal = xTotal + myInc
                        Else
                            inc = inc + 1
                            If inc <= 6 Then
                                xTotal = xTotal - myInc
                                If myInc = 0 Then
                                    myInc = 1
                                End If
                                myInc = myInc / 10
                                xTotal = xTotal + myInc
                            Else
                                txtAnnualInstalment.Text = xTotal
                                Exit Do
                            End If
                        End If
                        ' The sum is rebuilt from zero on each trial, so it must be cleared before
                        ' the next pass.
                        lTotal = 0
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While 1 = 1
            ' Scales the per-unit deposit by the corpus and keeps 2 decimals; with corpus 11255
            ' and x = 0.917432 this shows 10325.70.
            txtAnnualInstalment.Text = Math.Round(xTotal * Val(txtCorpusReqd.Text), 2)
            If Val(txtAnnualInstalment.Text) <= 10 Then
                txtAnnualInstalment.Text = Math.Round(xTotal * Val(txtCorpusReqd.Text), 2)
            Else
                txtAnnualInstalment.Text = Math.Round(xTotal * Val(txtCorpusReqd.Text), 2)
            End If

            ' All five frequencies share the search variables, so each one goes back to its
            ' starting value here. If inc were left above 6, the next search would stop at its
            ' first overshoot without refining.
            xTotal = 0
            wanted = 1
            inc = 0
            done = 0
            myInc = 1
            counter = 0
            xhPeriods = Val(txtAfterYears.Text)
            xTotal = xTotal + myInc
            lTotal = 0
            iRate = Val(txtIntRate.Text)

            Do
                If done = 0 Then
                    ' Half-yearly: twice as many periods at half the annual rate, hence rate/200.
                    i = xhPeriods * 2
                    Do
                        lTotal = lTotal + (xTotal * ((1 + (iRate / 200)) ^ i))
                        i = i - 1
                    Loop While i > 0
                    If lTotal <> wanted Then
                        If lTotal <= wanted Then
                            xTotal = xTotal + myInc
                        Else
                            inc = inc + 1
                            If inc <= 6 Then
                                xTotal = xTotal - myInc
                                If myInc = 0 Then
                                    myInc = 1
                                End If
                                myInc = myInc / 10
                                xTotal = xTotal + myInc
                            Else
                                txtHlyInstalment.Text = xTotal
                                Exit Do
                            End If
                        End If
                        lTotal = 0
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While 1 = 1
            txtHlyInstalment.Text = Math.Round(xTotal * Val(txtCorpusReqd.Text), 2)
            If Val(txtHlyInstalment.Text) <= 10 Then
                txtHlyInstalment.Text = Math.Round(Val(txtHlyInstalment.Text), 2)
            Else
                txtHlyInstalment.Text = Math.Round(Val(txtHlyInstalment.Text), 2)
            End If

            xTotal = 0
            wanted = 1
            inc = 0
            done = 0
            myInc = 1
            counter = 0
            xhPeriods = Val(txtAfterYears.Text)
            xTotal = xTotal + myInc
            lTotal = 0
            iRate = Val(txtIntRate.Text)

            Do
                If done = 0 Then
                    ' Quarterly: four periods a year at rate/400.
                    i = xhPeriods * 4
                    Do
                        lTotal = lTotal + (xTotal * ((1 + (iRate / 400)) ^ i))
                        i = i - 1
                    Loop While i > 0
                    If lTotal <> wanted Then
                        If lTotal <= wanted Then
                            xTotal = xTotal + myInc
                        Else
                            inc = inc + 1
                            If inc <= 6 Then
                                xTotal = xTotal - myInc
                                If myInc = 0 Then
                                    myInc = 1
                                End If
                                myInc = myInc / 10
                                xTotal = xTotal + myInc
                            Else
                                txtQlyInstalment.Text = xTotal
                                Exit Do
                            End If
                        End If
                        lTotal = 0
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While 1 = 1
            txtQlyInstalment.Text = Math.Round(xTotal * Val(txtCorpusReqd.Text), 2)
            If Val(txtQlyInstalment.Text) <= 10 Then
                txtQlyInstalment.Text = Math.Round(Val(txtQlyInstalment.Text), 2)
            Else
                txtQlyInstalment.Text = Math.Round(Val(txtQlyInstalment.Text), 2)
            End If

            xTotal = 0
            wanted = 1
            inc = 0
            done = 0
            myInc = 1
            counter = 0
            xhPeriods = Val(txtAfterYears.Text)
            xTotal = xTotal + myInc
            lTotal = 0
            iRate = Val(txtIntRate.Text)

            Do
                If done = 0 Then
                    ' Monthly: twelve periods a year at rate/1200.
                    i = xhPeriods * 12
                    Do
                        lTotal = lTotal + (xTotal * ((1 + (iRate / 1200)) ^ i))
                        i = i - 1
                    Loop While i > 0
                    If lTotal <> wanted Then
                        If lTotal <= wanted Then
                            xTotal = xTotal + myInc
                        Else
                            inc = inc + 1
                            If inc <= 6 Then
                                xTotal = xTotal - myInc
                                If myInc = 0 Then
                                    myInc = 1
                                End If
                                myInc = myInc / 10
                                xTotal = xTotal + myInc
                            Else
                                txtMlyInstalment.Text = xTotal
                                Exit Do
                            End If
                        End If
                        lTotal = 0
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While 1 = 1
            txtMlyInstalment.Text = Math.Round(xTotal * Val(txtCorpusReqd.Text), 2)
            If Val(txtMlyInstalment.Text) <= 10 Then
                txtMlyInstalment.Text = Math.Round(Val(txtMlyInstalment.Text), 2)
            Else
                txtMlyInstalment.Text = Math.Round(Val(txtMlyInstalment.Text), 2)
            End If

            xTotal = 0
            wanted = 1
            inc = 0
            done = 0
            myInc = 1
            counter = 0
            xhPeriods = Val(txtAfterYears.Text)
            xTotal = xTotal + myInc
            lTotal = 0
            iRate = Val(txtIntRate.Text)

            Do
                If done = 0 Then
                    ' Weekly: 52 periods a year at rate/5200, so a long term means thousands of
                    ' compounding terms on every trial.
                    i = xhPeriods * 52
                    Do
                        lTotal = lTotal + (xTotal * ((1 + (iRate / 5200)) ^ i))
                        i = i - 1
                    Loop While i > 0
                    If lTotal <> wanted Then
                        If lTotal <= wanted Then
                            xTotal = xTotal + myInc
                        Else
                            inc = inc + 1
                            If inc <= 6 Then
                                xTotal = xTotal - myInc
                                If myInc = 0 Then
                                    myInc = 1
                                End If
                                myInc = myInc / 10
                                xTotal = xTotal + myInc
                            Else
                                txtWeeklyInstalment.Text = xTotal
                                Exit Do
                            End If
                        End If
                        lTotal = 0
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While 1 = 1
            txtWeeklyInstalment.Text = Math.Round(xTotal * Val(txtCorpusReqd.Text), 2)
            If Val(txtWeeklyInstalment.Text) <= 10 Then
                txtWeeklyInstalment.Text = Math.Round(Val(txtWeeklyInstalment.Text), 2)
            Else
                txtWeeklyInstalment.Text = Math.Round(Val(txtWeeklyInstalment.Text), 2)
            End If

            ' Lump sum needed now: the corpus discounted by annual compounding over the waiting
            ' years, using the rate and years read again above. With corpus 11255 at 9% for 1 year
            ' this is 11255 / 1.09 ≈ 10325.69, a cent below the annual instalment, because the
            ' search ends just above the exact factor.
            txtSinglePayment.Text = CType(Math.Round(Val(txtCorpusReqd.Text) / (1 + (iRate / 100)) ^ xhPeriods, 2), String)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same digit-and-backspace filter as the years box, plus Enter handling. Enter fails
    ''' the filter and is marked handled, and the block below then moves focus on instead of letting
    ''' the key reach the box.
    ''' </summary>
    Private Sub txtMlyPenReqd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMlyPenReqd.KeyPress
        Dim result As Boolean
        result = IIf(Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57), True, False)
        If Not result Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' The sender's name, read late-bound from the Object parameter, picks the next control
            ' in entry order: pension amount, then duration, then years, then the recalculate
            ' button.
            If sender.name = "txtMlyPenReqd" Then
                txtPensionDuration.Focus()
                e.Handled = True
            ElseIf sender.name = "txtPensionDuration" Then
                txtAfterYears.Focus()
                e.Handled = True
            ElseIf sender.name = "txtAfterYears" Then
                cmdReCal.Focus()
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only backspace and the digits 0 to 9 are accepted, so the duration can only be a whole
    ''' number of years.
    ''' </summary>
    Private Sub txtPensionDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPensionDuration.KeyPress
        Dim result As Boolean
        result = IIf(Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57), True, False)
        If Not result Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtReturnRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReturnRate.KeyPress
        Dim blnFirstDecimalPointEntered As Boolean = False
        Dim blnValidDigit As Boolean = False
        Dim blnDecimalValue As Boolean = False
        If Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 46 Then
            blnValidDigit = IIf(Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57, True, False)
            If blnValidDigit = False Then
                blnDecimalValue = False
                blnFirstDecimalPointEntered = True
            End If
        End If
        If Not (blnValidDigit = False AndAlso blnFirstDecimalPointEntered = True) Then
            blnValidDigit = False
            blnDecimalValue = True
        End If
        blnFirstDecimalPointEntered = False
        If Not blnDecimalValue Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' As in the other rate boxes, this final assignment from ModuleEP2.z.NumbersOnly decides
        ' whether the key is discarded.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtReturnRate)
    End Sub

    ''' <summary>
    ''' Works out the corpus needed when the pension starts. The inflated monthly amount is
    ''' discounted at the monthly return rate (annual/1200) for each of duration × 12 months, as if
    ''' paid at each month end, and Int truncates the sum. Example: 1000 a month for 1 year at 12%
    ''' gives 1000 × (1.01^-1 + … + 1.01^-12) ≈ 11255.08, shown as 11255.
    ''' </summary>
    Private Sub txtReturnRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReturnRate.TextChanged
        Dim i As Int16
        Dim xTotal As Double = 0
        Dim iRate As Double = Val(txtReturnRate.Text)
        Dim lTotal As Double = Val(txtMlyAmtAfterInflation.Text)
        Dim xhPeriods As Int16 = Val(txtPensionDuration.Text)

        ' A duration of 0 or blank makes this loop run from 0 down to 1, which executes no times,
        ' so the corpus becomes 0.
        For i = xhPeriods * 12 To 1 Step -1
            xTotal = xTotal + (lTotal * 1 / ((1 + (iRate / 1200)) ^ i))
        Next i
        txtCorpusReqd.Text = CStr(Int(xTotal))
    End Sub

End Class
