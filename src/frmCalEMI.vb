''' <summary>
''' Computes a fixed periodic loan instalment from the loan amount, annual interest rate, term in
''' years and a repayment mode, and can open a schedule dialog for the result. The mode combo sets
''' repmode, the number of payments per year, which cmdCalculate_Click uses to turn the annual rate
''' into a per-period rate and the years into a payment count. Any edit to an input or the mode
''' clears txtEMI, and cmdSchedule_Click refuses an empty txtEMI, so the schedule opens only after a
''' calculation made with the current inputs. Key handlers filter input characters, and Enter moves
''' focus onward.
''' </summary>
Public Class frmCalEMI
    ''' <summary>
    ''' Payments per year (1, 2, 4 or 12), set only by comboMode_SelectedIndexChanged; it stays 0
    ''' until a mode is picked, and cmdCalculate_Click rejects 0.
    ''' </summary>
    Dim repmode As Short

    Private Sub frmCalEMI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set in Load, lets the form see Enter before the focused control, so Enter
        ' acts like Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub frmCalEMI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        comboMode.Items.Add("Yearly")
        comboMode.Items.Add("Half Yearly")
        comboMode.Items.Add("Quarterly")
        comboMode.Items.Add("Monthly")
        u.FrmControlClear(Me)
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        ' Blank checks run before any Val call, so Val never turns an empty field into a silent 0
        ' here.
        If txtLoanAmt.Text = "" Then
            MessageBox.Show("Loan Amount cannot be null", "Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
            Exit Sub
        ElseIf txtiRate.Text = "" Then
            MessageBox.Show("Interest Rate cannot be blank", "Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
            Exit Sub
        ElseIf txtRterm.Text = "" Then
            MessageBox.Show("Repayment Period cannot be blank", "Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
            Exit Sub
        ElseIf repmode = 0 Then
            MessageBox.Show("Repayment Mode cannot be blank", "Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
            Exit Sub
        End If

        ' Terms above 50 years are rejected; 50 years at 12 payments per year gives 600 payments,
        ' which fits pn as a Short.
        If Val(txtRterm.Text) <= 50 Then
            Dim rint As Double
            Dim jn As Short
            Dim pn As Short
            rint = Val(txtiRate.Text)
            If rint = 0 Then
                MsgBox("Interest Rate is Zero")

                Exit Sub
            End If
            jn = Val(txtiRate.Text) / repmode
            pn = Val(txtRterm.Text) * repmode
            ' A term of 0 years gives zero payments, which would leave the instalment formula
            ' without a defined result, so it is rejected.
            If pn = 0 Then
                MsgBox("Term Breaches parameters")
                txtRterm.Focus()
                Exit Sub
            End If
            ' The annual percentage becomes a per-period fraction; for example, 12 with Monthly
            ' gives 12 / (100 * 12) = 0.01.
            rint = rint / (100 * repmode)
            Dim powr As Double
            Dim lint As Double
            Dim linstm As Double
            powr = (1 / (1 + rint) ^ pn)
            ' lint is the annuity factor (1 - (1 + r)^-n) / r, and the instalment is the loan
            ' divided by it. Example: 100000 at 12% monthly for 1 year gives r = 0.01 and n = 12,
            ' so lint is about 11.255 and the EMI is 8884.88.
            lint = (1 - powr) / rint
            linstm = System.Math.Round(Val(txtLoanAmt.Text) * 1 / lint, 2)
            txtEMI.Text = linstm
        Else
            MsgBox("Term Breaches parameters")
            txtRterm.Focus()
        End If
    End Sub

    Private Sub cmdSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchedule.Click

        ' The text handlers clear txtEMI on every input change, so this check also stops a
        ' schedule built from stale inputs.
        If txtEMI.Text = "" Then
            Dim ans As Integer
            ans = MsgBox("EMI  Can not be blank")
            Exit Sub
        End If
        ' Both the schedule form's text boxes and the Module3.q fields are set before ShowDialog,
        ' so the dialog has them when it opens. jpsRP receives the mode text, not the numeric
        ' repmode.
        frmEMIschedule.txtLoanAmount.Text = txtLoanAmt.Text
        frmEMIschedule.txtRepaymentTerm.Text = txtRterm.Text
        frmEMIschedule.txtRepaymentPeriodicity.Text = comboMode.Text
        frmEMIschedule.txtInterestRate.Text = txtiRate.Text
        Module3.q.jpsLa = Val(txtLoanAmt.Text)
        Module3.q.jpsRT = Val(txtRterm.Text)
        Module3.q.jpsRP = Trim(comboMode.Text)
        Module3.q.jpsi = Val(txtiRate.Text)
        Module3.q.jpsRinst = Val(txtEMI.Text)
        Dim ans1 As Integer
        ans1 = frmEMIschedule.ShowDialog
    End Sub

    Private Sub comboMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboMode.SelectedIndexChanged
        txtEMI.Text = ""
        ' Any text other than Yearly, Half Yearly or Monthly falls through to 4, which is how
        ' Quarterly is mapped.
        If Trim(comboMode.Text) = "Yearly" Then
            repmode = 1
        ElseIf Trim(comboMode.Text) = "Half Yearly" Then
            repmode = 2
        ElseIf Trim(comboMode.Text) <> "Monthly" Then
            repmode = 4
        Else
            repmode = 12
        End If
    End Sub

    Public Sub frmBlank(ByRef frm As System.Windows.Forms.Form)
        ' frm.Controls holds only direct children, so text boxes inside panels or group boxes are
        ' not cleared.
        For Each ctl As Control In frm.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Text = ""
            End If
        Next ctl
    End Sub

    Private Sub ModeFill()
        ' Adds the same four entries as Load, so calling it after Load would list each mode twice.
        comboMode.Items.Add("Yearly")
        comboMode.Items.Add("Half Yearly")
        comboMode.Items.Add("Quarterly")
        comboMode.Items.Add("Monthly")
    End Sub

    Private Sub txtiRate_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtiRate.KeyPress
        Dim period As Boolean
        Dim numeric As Boolean = False
        Dim ASCII As Boolean = False
        ' Backspace (8), period (46) and digits leave period True and Handled False; any other key
        ' sets Handled True.
        Select Case Asc(e.KeyChar)
            Case 8, 46
            Case Else
                Select Case Asc(e.KeyChar)
                    Case 48 To 57
                        numeric = True
                    Case Else
                        numeric = False
                        period = False
                        ASCII = True
                End Select
        End Select
        If numeric = True Or ASCII = False Then
            numeric = False
            period = True
        End If

        ASCII = False
        If period = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' This overwrites the Handled value set above, so the result of this call alone decides
        ' whether the key is kept.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtiRate)
    End Sub

    Private Sub txtiRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtiRate.TextChanged
        txtEMI.Text = ""
    End Sub

    Private Sub txtLoanAmt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoanAmt.KeyPress
        Dim period As Boolean
        Dim numeric As Boolean = False
        Dim ASCII As Boolean = False
        Select Case Asc(e.KeyChar)
            Case 8, 46
            Case Else
                Select Case Asc(e.KeyChar)
                    Case 48 To 57
                        numeric = True
                    Case Else
                        numeric = False
                        period = False
                        ASCII = True
                End Select
        End Select
        If numeric = True Or ASCII = False Then
            numeric = False
            period = True
        End If

        ASCII = False
        If period = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' Enter reaches here with Handled already True from the filter above; because this handler
        ' is attached only to txtLoanAmt, the first branch moves focus to txtRterm.
        If e.KeyChar = Chr(13) Then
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

    Private Sub txtLoanAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoanAmt.TextChanged
        txtEMI.Text = ""
    End Sub

    Private Sub txtRterm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRterm.KeyPress
        Dim numeric As Boolean
        Select Case Asc(e.KeyChar)
            ' Only backspace and digits pass, so the term is always a whole number of years and
            ' has no decimal point.
            Case 8, 48 To 57
                numeric = True
            Case Else
                numeric = False
        End Select
        If numeric = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtRterm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRterm.TextChanged
        ' Clearing the shown EMI forces a recalculation before the schedule button will accept it.
        txtEMI.Text = ""
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
