''' <summary>
''' Finds the annual interest rate at which a standard EMI on the entered loan amount and repayment
''' period matches the entered EMI. The repayment-mode combo is mapped to a payments-per-year count
''' in repmode, which the Calculate handler refreshes before it validates the inputs and runs the
''' search. The search raises a trial rate in steps of 1, 0.1 and so on down to 0.00001, stopping at
''' the first step whose EMI reaches the target and then stepping back once. Key handlers limit the
''' loan and EMI boxes to digits, backspace and decimal points, and turn Enter into Tab to move
''' between fields.
''' </summary>
Public Class frmCalIntInEMI
    ''' <summary>
    ''' Payments per year for the chosen mode (1, 2, 4 or 12); 0 means no recognised mode and blocks
    ''' the calculation.
    ''' </summary>
    Dim repmode As Short

    Private Sub txtiRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtiRate.TextChanged

    End Sub

    ''' <summary>
    ''' This form-level handler sees Enter from the focused control only because Load sets
    ''' KeyPreview; it moves focus to the next control in tab order.
    ''' </summary>
    Private Sub frmCalIntInEMI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmCalIntInEMI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' The item texts added here must match the strings tested in
        ' comboMode_SelectedIndexChanged exactly, or repmode stays 0.
        Call ModeFill()
        Call u.FrmControlClear(Me)
    End Sub

    Private Sub ModeFill()
        comboMode.Items.Add("Yearly")
        comboMode.Items.Add("Half Yearly")
        comboMode.Items.Add("Quarterly")
        comboMode.Items.Add("Monthly")
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        ' Re-derives repmode from the combo's current text, so typed text is honoured before
        ' validation even if no selection event fired.
        Call comboMode_SelectedIndexChanged(comboMode, New System.EventArgs)

        Dim tempEMI As Double, ScaleCount As Short, Rt As Double, tempscale As Double

        Dim emival As Double
        Dim x As Double, n As Double, term As Short
        emival = 0
        ScaleCount = 0
        Rt = 0
        ' Starts at 10 so that the first division in the outer loop gives a step of 1.
        tempscale = 10


        If txtLoanAmt.Text = "" Then
            MessageBox.Show("Loan Amount cannot be blank", "Error", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.DefaultDesktopOnly, False)
            txtLoanAmt.Focus()
            Exit Sub
        End If

        If txtRterm.Text = "" Then
            MessageBox.Show("Repayment Period cannot be blank", "Error", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.DefaultDesktopOnly, False)
            txtRterm.Focus()
            Exit Sub
        End If
        If repmode = 0 Then
            MessageBox.Show("Repayment Mode cannot be blank", "Error", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.DefaultDesktopOnly, False)
            comboMode.Focus()
            Exit Sub
        End If

        If txtEMI.Text <> "" Then
            tempEMI = Val(txtEMI.Text)

            ' Six passes use steps 1, 0.1, 0.01, 0.001, 0.0001 and 0.00001, fixing one more
            ' decimal digit of the rate on each pass.
            While ScaleCount < 6
                ScaleCount = ScaleCount + 1
                tempscale = tempscale / 10

                ' Rt rises until the computed EMI reaches or passes the target, so the loop stops
                ' at the first step at or above the target.
                While emival < tempEMI
                    Rt = Rt + tempscale
                    ' Number of instalments is years times payments per year, rounded; for
                    ' example, 2 years paid monthly gives 24.
                    term = Math.Round(Val(txtRterm.Text) * repmode)
                    ' With r = Rt/(100*repmode) as the periodic rate, x is (1+r)^-term and n =
                    ' (1-x)/r is the annuity factor, so EMI = principal/n. For example, 12% paid
                    ' monthly gives r = 0.01.
                    x = 1 / (1 + (Rt / (100 * repmode))) ^ term
                    n = (1 - x) / (Rt / (100 * repmode))
                    emival = Math.Round(Val(txtLoanAmt.Text) * (1 / n), 5)
                End While
                ' Reset so that the next, finer pass enters its inner loop again.
                emival = 0
                ' Backs off the overshooting step, leaving the largest tried rate whose EMI is
                ' below the target; a target lying between the EMIs at 7% and 8% ends pass one at
                ' 7.
                Rt = Rt - tempscale
            End While
            ' Rounded to two decimals and shown with a " %" suffix.
            txtiRate.Text = Math.Round(Rt, 2)
            txtiRate.Text = txtiRate.Text & " %"
        Else
            MessageBox.Show("EMI cannot be blank", "Error", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.DefaultDesktopOnly, False)
            txtEMI.Focus()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Compares the trimmed mode text; any other text, including an empty one, sets 0.
    ''' </summary>
    Private Sub comboMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboMode.SelectedIndexChanged
        If Trim(comboMode.Text) = "Yearly" Then
            repmode = 1
        ElseIf Trim(comboMode.Text) = "Half Yearly" Then
            repmode = 2
        ElseIf Trim(comboMode.Text) = "Quarterly" Then
            repmode = 4
        ElseIf Trim(comboMode.Text) = "Monthly" Then
            repmode = 12
        Else
            repmode = 0
        End If
    End Sub
    ''' <summary>
    ''' Clears only the TextBoxes that sit directly in frm.Controls; controls inside nested
    ''' containers are not visited.
    ''' </summary>
    Sub frmBlank(ByRef frm As Form)
        Dim _control As Control
        For Each _control In frm.Controls
            If TypeOf _control Is TextBox Then
                _control.Text = ""
            End If
        Next
    End Sub

    Private Sub txtEMI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEMI.KeyPress
        '  Allow only Digits

        Dim vblnAllow As Boolean
        Dim vblnStatus As Boolean
        Dim vblnFirstDecimal As Boolean
        vblnStatus = False
        vblnFirstDecimal = False

        Dim KeyAscii As Integer
        KeyAscii = Asc(e.KeyChar)

        ' 0-9, backspace and decimal point only

        If KeyAscii <> 8 And KeyAscii <> 46 Then
            ' Digits (48-57) set vblnStatus. Any other key except backspace (8) and '.' (46) is
            ' marked as rejected through vblnFirstDecimal.
            vblnStatus = Not (KeyAscii < 48 Or KeyAscii > 57)
            If Not vblnStatus Then
                vblnAllow = False
                vblnFirstDecimal = True
            End If
        End If
        ' Backspace and '.' arrive here with both flags False, so they are allowed as well; only
        ' rejected keys skip this block.
        If vblnStatus Or Not vblnFirstDecimal Then
            vblnStatus = False
            vblnAllow = True
        End If
        vblnFirstDecimal = False

        ' Setting Handled drops the character; for example, the letter 'a' (97) never reaches the
        ' box.
        If vblnAllow = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtEMI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEMI.TextChanged

    End Sub

    Private Sub txtLoanAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoanAmt.KeyPress


        '  Allow only Digits

        Dim vblnAllow As Boolean
        Dim vblnStatus As Boolean
        Dim vblnFirstDecimal As Boolean
        vblnStatus = False
        vblnFirstDecimal = False

        Dim KeyAscii As Integer
        KeyAscii = Asc(e.KeyChar)

        ' 0-9, backspace and decimal point only

        If KeyAscii <> 8 And KeyAscii <> 46 Then
            ' Same filter as txtEMI_KeyPress: digits, backspace and '.' pass, and every other key
            ' is swallowed.
            vblnStatus = Not (KeyAscii < 48 Or KeyAscii > 57)
            If Not vblnStatus Then
                vblnAllow = False
                vblnFirstDecimal = True
            End If
        End If
        If vblnStatus Or Not vblnFirstDecimal Then
            vblnStatus = False
            vblnAllow = True
        End If
        vblnFirstDecimal = False

        If vblnAllow = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If


        '----------------------------------------------
        If e.KeyChar = ControlChars.Cr Then
            ' A carriage return overrides the filter's result and moves focus by the sender's
            ' Name; from txtLoanAmt it goes to the repayment term box.
            If sender.name = "txtLoanAmt" Then
                txtRterm.Focus()
                e.Handled = True
            ElseIf sender.name = "txtRterm" Then
                comboMode.Focus()
                e.Handled = True

            ElseIf sender.name = "comboMode" Then
                txtEMI.Focus()
                e.Handled = True

            ElseIf sender.name = "txtEMI" Then
                txtiRate.Focus()
                e.Handled = True

            ElseIf sender.name = "txtiRate" Then
                cmdCalculate.Focus()
                e.Handled = True
            ElseIf sender.name = " cmdCalculate" Then
                cmdCalculate.Focus()
                e.Handled = True

            End If
        End If
    End Sub

    Private Sub txtLoanAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoanAmt.TextChanged

    End Sub

    ''' <summary>
    ''' Term input is not filtered here; Calculate reads it with Val and rounds years times repmode
    ''' to a whole instalment count.
    ''' </summary>
    Private Sub txtRterm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRterm.KeyPress

    End Sub

    Private Sub txtRterm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRterm.TextChanged

    End Sub

    Private Sub Label6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub
End Class
