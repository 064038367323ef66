''' <summary>
''' Computes the present value of a future amount entered on the form. It first discounts the amount
''' at an annual compound rate over whole years, then applies a simple-interest discount at one
''' twelfth of that rate over the extra months. KeyPress handlers limit what can be typed into each
''' box. The months box is normalised when it loses focus, before the calculation reads it.
''' </summary>
Public Class frmFinPlanSheet7

    Private Sub frmFinPlanSheet7_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdCalculate_Click(sender As System.Object, e As System.EventArgs) Handles cmdCalculate.Click
        ' Holds the annual rate as a fraction first, then is reused as the monthly rate.
        Dim tax As Double

        If txtFutureValue.Text = "" Then
            MsgBox("Amount Cannot be blank")
            txtFutureValue.Focus()
        Else
            ' The calculation runs unless both years and months are blank; a single blank one is
            ' filled with zero below.
            If Not (txtDueAfter.Text = "" And txtmonths.Text = "") Then
                If txtDueAfter.Text = "" Then txtDueAfter.Text = 0
                If txtmonths.Text = "" Then txtmonths.Text = "0"

                ' This check allows 0 to 12, but the Leave handler has already clamped typed
                ' values to 0 to 11.
                If Val(txtmonths.Text) > 12 Or Val(txtmonths.Text) < 0 Then
                    MsgBox("Months should be  with in range")
                    txtmonths.Focus()
                    Exit Sub
                End If
                If Not txtDiscountRate.Text = "" Then
                    tax = Val(txtDiscountRate.Text) / 100
                    ' Compound discount over whole years, e.g. 1000 at 10% for 2 years gives 1000
                    ' / 1.21 = 826.45. The result is rounded and stored as text, then read back
                    ' with Val on the next step.
                    txtValueToday.Text = Math.Round(Val(txtFutureValue.Text) / ((1 + tax) ^ Val(txtDueAfter.Text)), 2)

                    tax = tax / 12
                    ' Simple-interest discount for the leftover months, e.g. 6 months at 10%/12
                    ' gives 826.45 / 1.05 = 787.10.
                    txtValueToday.Text = Math.Round(Val(txtValueToday.Text) / (1 + (tax * Val(txtmonths.Text))), 2)
                Else
                    MsgBox("Discount Rate cannot be blank")
                    txtDiscountRate.Focus()
                End If
            Else
                MsgBox("Year or month cannot be blank")
                txtDueAfter.Focus()
            End If
        End If
    End Sub

    Private Sub txtDiscountRate_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiscountRate.KeyPress
        Dim keyAllowed As Boolean
        Dim isDigit As Boolean = False
        Dim isInvalid As Boolean = False
        Dim keyCode As Integer = Asc(e.KeyChar)
        ' Backspace (8) and period (46) skip the digit test, so a decimal point can be typed.
        If Not (keyCode = 8 OrElse keyCode = 46) Then
            isDigit = Not (keyCode < 48 OrElse keyCode > 57)
            If Not isDigit Then
                keyAllowed = False
                isInvalid = True
            End If
        End If
        ' Sets keyAllowed to True unless the key was marked invalid, so digits, backspace and
        ' period are accepted.
        If Not (Not isDigit AndAlso isInvalid) Then
            isDigit = False
            keyAllowed = True
        End If
        isInvalid = False
        If Not keyAllowed Then
            e.Handled = True
        Else
            e.Handled = False
        End If

        ' Replaces the Handled value set above; the key's final acceptance comes from this call.
        e.Handled = (ModuleEP2.z.NumbersOnly(e.KeyChar, txtDiscountRate))
    End Sub

    Private Sub txtDueAfter_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDueAfter.KeyPress
        Dim blnOnlyNumeric As Boolean
        ' Only backspace and the digits 48 to 57 pass, so years can only be typed as whole numbers
        ' without a decimal point.
        If Not ((Asc(e.KeyChar) = 8) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            blnOnlyNumeric = False
        Else
            blnOnlyNumeric = True
        End If
        If Not blnOnlyNumeric Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub txtFutureValue_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFutureValue.KeyPress
        Dim keyAllowed As Boolean
        Dim isDigit As Boolean = False
        Dim isInvalid As Boolean = False
        Dim keyCode As Integer = Asc(e.KeyChar)
        If Not (keyCode = 8 OrElse keyCode = 46) Then
            isDigit = Not (keyCode < 48 OrElse keyCode > 57)
            If Not isDigit Then
                keyAllowed = False
                isInvalid = True
            End If
        End If
        If Not (Not isDigit AndAlso isInvalid) Then
            isDigit = False
            keyAllowed = True
        End If
        isInvalid = False
        If Not keyAllowed Then
            e.Handled = True
        Else
            e.Handled = False
        End If

        ' Enter moves focus to the next input and is marked handled so it is not entered as text.
        If e.KeyChar = Chr(13) Then
            If sender.name = "txtFutureValue" Then

                Me.txtDueAfter.Focus()
                e.Handled = True

            ElseIf sender.name = "txtDueAfter" Then

                Me.txtmonths.Focus()
                e.Handled = True

            ElseIf sender.name = "txtmonths" Then

                Me.txtDiscountRate.Focus()
                e.Handled = True

            ElseIf sender.name = "txtDiscountRate" Then

                Me.cmdCalculate.Focus()
                e.Handled = True

            End If

        End If

    End Sub


    Private Sub txtmonths_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtmonths.KeyPress
        Dim blnOnlyNumeric As Boolean
        ' Same filter as the years box, so months can only be typed as whole numbers.
        If Not ((Asc(e.KeyChar) = 8) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            blnOnlyNumeric = False
        Else
            blnOnlyNumeric = True
        End If
        If Not blnOnlyNumeric Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Normalises months on exit: blank becomes "0", "15" becomes "11", and anything below 1
    ''' becomes "0".
    ''' </summary>
    Private Sub txtmonths_Leave(sender As Object, e As System.EventArgs) Handles txtmonths.Leave
        If String.IsNullOrEmpty(txtmonths.Text) Then
            txtmonths.Text = "0"
        Else
            If Val(txtmonths.Text) > 11 Then
                txtmonths.Text = "11"
            ElseIf Val(txtmonths.Text) < 1 Then
                txtmonths.Text = "0"
            End If
        End If
    End Sub
End Class
