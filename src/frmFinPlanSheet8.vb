''' <summary>
''' Computes the present value of a run of equal instalments paid over a term given in years and
''' months, discounted at an annual percentage rate. Load fills the mode list, the KeyPress and
''' Leave handlers filter what can be typed, and the Calculate click validates the inputs, runs the
''' formula and writes the result to txtPV. The modevalue field is written both by the mode
''' selection handler and by Calculate, but Calculate sets it again from the mode text before using
''' it, so only its own mapping reaches the formula.
''' </summary>
Public Class frmFinPlanSheet8
    Dim modevalue As Int16
    Private Sub cmdCalculate_Click(sender As System.Object, e As System.EventArgs) Handles cmdCalculate.Click

        If txtInstalment.Text = "" Then
            MsgBox("Instalment amount cannot be blank")
            txtInstalment.Focus()
            Exit Sub
        End If

        If comboMode.Text = "" Then
            MsgBox("Mode cannot be blank")
            comboMode.Focus()
            Exit Sub
        End If
        ' Term fields are checked together: when both are blank the Else branch below rejects the
        ' input, and when only one is blank it is filled with zero.
        If txtYYYY.Text <> "" Or txtMM.Text <> "" Then
            If txtYYYY.Text = "" Then
                txtYYYY.Text = 0
            End If
            If txtMM.Text = "" Then
                txtMM.Text = "0"
            End If

            ' Val returns 0 for text it cannot read, so months from 0 to 12 pass this check.
            If (Val(txtMM.Text) > 12 Or Val(txtMM.Text) < 0) Then
                MsgBox("Months should be  with in range")
                txtMM.Focus()
                Exit Sub
            End If

            If txtDiscountRate.Text <> "" Then
                Dim k As Double
                ' modevalue becomes months per period and k becomes periods per year; the branch
                ' testing for anything other than "Quarterly" also catches "Monthly" and any
                ' unlisted text, giving 1 month per period and 12 periods per year.
                If Trim(comboMode.Text) = "Yearly" Then
                    modevalue = 12
                    k = 1
                ElseIf Trim(comboMode.Text) = "Half Yearly" Then
                    modevalue = 6
                    k = 2
                ElseIf Trim(comboMode.Text) <> "Quarterly" Then
                    modevalue = 1
                    k = 12
                Else
                    modevalue = 3
                    k = 4
                End If
                Dim i As Double = 0
                Dim totalperiod As Int16 = 0
                Dim remainingmonths As Int16 = 0
                Dim denominator As Double = 0
                Dim pv As Double = 0
                ' Assigning to Int16 throws OverflowException when the total exceeds 32767 months.
                totalperiod = (Val(txtYYYY.Text) * 12) + Val(txtMM.Text)
                ' Removing the leftover months first makes the following division exact, so there
                ' are only whole periods. Example: 2 years 5 months quarterly gives 29 months, 2
                ' left over, 9 quarters.
                remainingmonths = totalperiod Mod modevalue
                totalperiod = totalperiod - remainingmonths
                totalperiod = totalperiod / modevalue
                i = Val(txtDiscountRate.Text)
                ' Converts the annual percentage to a rate per period. For example, 8% quarterly
                ' gives 0.02.
                i = i / (100 * k)
                denominator = (1 + i) ^ totalperiod
                ' A zero rate would divide by zero, so the annuity factor falls back to the plain
                ' count of periods. Otherwise it is (1 - (1+i)^-n)/i, about 8.1622 for 9 periods
                ' at 0.02.
                If i = 0 Then pv = totalperiod Else pv = (1 - (1 / denominator)) / i

                ' Rounding is applied after each step, not once at the end.
                pv = Math.Round(pv * Val(txtInstalment.Text), 2)
                ' Leftover months are discounted at the annual rate divided by 12, whatever the
                ' mode. For example, 1000 × 8.1622 ≈ 8162.24, and 8162.24 / (1 + 0.08/12)^2 ≈
                ' 8054.5.
                pv = Math.Round(pv / ((1 + (Val(txtDiscountRate.Text) / 100) / 12) ^ remainingmonths), 2)
                txtPV.Text = pv

            Else
                MsgBox("Discount Rate cannot be blank")
                txtDiscountRate.Focus()
                Exit Sub
            End If

        Else
            MsgBox("Year or Month cannot be blank")
            txtYYYY.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub ModeFill()
        comboMode.Items.Add("Yearly")
        comboMode.Items.Add("Half Yearly")
        comboMode.Items.Add("Quarterly")
        comboMode.Items.Add("Monthly")


    End Sub
    Private Sub frmFinPlanSheet8_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        With Me
            comboMode.Items.Clear()
            ModeFill()
        End With
    End Sub

    ''' <summary>
    ''' Stores periods per year, which is not the months-per-period value Calculate later assigns to
    ''' the same field.
    ''' </summary>
    Private Sub comboMode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboMode.SelectedIndexChanged
        If Trim(comboMode.Text) = "Yearly" Then
            modevalue = 1
        ElseIf Trim(comboMode.Text) = "Half Yearly" Then
            modevalue = 2
        ElseIf Trim(comboMode.Text) <> "Quarterly" Then
            modevalue = 12
        Else
            modevalue = 4
        End If

    End Sub

    Private Sub txtDiscountRate_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiscountRate.KeyPress

        Dim isValidKey As Boolean
        Dim startingNumberFound As Boolean
        Dim decimalPointFound As Boolean
        startingNumberFound = False
        decimalPointFound = False
        ' Codes 8 and 46 are Backspace and the decimal point, and 48 to 57 are the digits.
        Select Case Asc(e.KeyChar)
            Case 8, 46
            Case 48 To 57
                startingNumberFound = True
            Case Else
                startingNumberFound = False
                isValidKey = False
                decimalPointFound = True
        End Select
        If Not (startingNumberFound = False And decimalPointFound = True) Then
            startingNumberFound = False
            isValidKey = True
        End If
        decimalPointFound = False
        If isValidKey = False Then
            e.Handled = True
        Else
            e.Handled = False 'let the event(adding input key) continue
        End If

        ' The return of ModuleEP2.z.NumbersOnly for this key and box becomes the final Handled
        ' value.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtDiscountRate)
    End Sub

    Private Sub txtInstalment_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtInstalment.KeyPress
        Dim isValidKey As Boolean
        Dim startingNumberFound As Boolean
        Dim decimalPointFound As Boolean
        startingNumberFound = False
        decimalPointFound = False
        Select Case Asc(e.KeyChar)
            Case 8, 46
            Case 48 To 57
                startingNumberFound = True
            Case Else
                startingNumberFound = False
                isValidKey = False
                decimalPointFound = True
        End Select
        If Not (startingNumberFound = False And decimalPointFound = True) Then
            startingNumberFound = False
            isValidKey = True
        End If
        decimalPointFound = False
        If isValidKey = False Then
            e.Handled = True
        Else
            e.Handled = False 'let the event(adding input key) continue
        End If

        ' Enter (code 13) moves focus to the next field according to the sender's name and
        ' swallows the key. Since this handler is wired only to txtInstalment, focus goes to
        ' comboMode.
        If e.KeyChar = Chr(13) Then
            If sender.name = "txtInstalment" Then
                comboMode.Focus()
                e.Handled = True
            ElseIf sender.name = "comboMode" Then
                txtYYYY.Focus()
                e.Handled = True
            ElseIf sender.name = "txtYYYY" Then
                txtMM.Focus()
                e.Handled = True
            ElseIf sender.name = "txtMM" Then
                txtDiscountRate.Focus()
                e.Handled = True
            ElseIf sender.name = "txtDiscountRate" Then
                cmdCalculate.Focus()
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtMM_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMM.KeyPress


        Dim gotNumber As Boolean
        ' Only Backspace and digits are allowed, so the month box never receives a sign or a
        ' decimal point.
        Select Case Asc(e.KeyChar)
            Case 8, 48 To 57
                gotNumber = True
            Case Else
                gotNumber = False
        End Select

        If gotNumber = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Blank text becomes "0", values above 11 are capped at "11", and values below 1, such as
    ''' "00", become "0".
    ''' </summary>
    Private Sub txtMM_Leave(sender As System.Object, e As System.EventArgs) Handles txtMM.Leave
        If String.IsNullOrEmpty(txtMM.Text) Then
            txtMM.Text = "0"
        ElseIf Val(txtMM.Text) > 11 Then
            txtMM.Text = "11"
        ElseIf Val(txtMM.Text) < 1 Then
            txtMM.Text = "0"
        End If

    End Sub

    Private Sub txtYYYY_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYYYY.KeyPress
        Dim gotNumber As Boolean
        ' The year box accepts the same keys as the month box: Backspace and digits only.
        Select Case Asc(e.KeyChar)
            Case 8, 48 To 57
                gotNumber = True
            Case Else
                gotNumber = False
        End Select

        If gotNumber = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
End Class
