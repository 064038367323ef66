''' <summary>
''' Computes what a single instalment grows to when compounded yearly, half-yearly, quarterly or
''' monthly for a given number of years and months, and shows the result rounded to two decimals.
''' Whole compounding periods are compounded, and the months left over are added as simple interest
''' at the annual rate. The same calculation runs from the Calculate button, the mode combo and key
''' or text events on each input box, so the result refreshes while the user types. Before each
''' calculation, the handler sets the shared fields modevalue and MonthsInMode from the combo text.
''' Key filters and a Leave handler limit which characters and month values the boxes accept.
''' </summary>
Public Class frmFinPlanSheet5A
    ''' <summary>
    ''' Compounding periods per year: 1, 2, 4 or 12. It is rewritten from the combo text before
    ''' every calculation, so a stale value is never used.
    ''' </summary>
    Public modevalue As Short
    ''' <summary>
    ''' Months in one compounding period: 12, 6, 3 or 1. In every branch, modevalue times this value
    ''' is 12.
    ''' </summary>
    Public MonthsInMode As Short


    ''' <summary>
    ''' Clearing the combo before filling it means each mode is listed only once, even if Load runs
    ''' again.
    ''' </summary>
    Private Sub frmFinPlanSheet5A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me
            ComboMode.Items.Clear()
            ModeFill()

        End With
    End Sub
    ''' <summary>
    ''' Handlers compare ComboMode.Text with these exact strings. Any other text, including typed
    ''' text, falls through to the monthly branch.
    ''' </summary>
    Private Sub ModeFill()
        ComboMode.Items.Add("Yearly")
        ComboMode.Items.Add("Half Yearly")
        ComboMode.Items.Add("Quarterly")
        ComboMode.Items.Add("Monthly")
    End Sub

    ''' <summary>
    ''' Checks the amount, the rate, the mode, the years and then the months, in that order. Each
    ''' failure shows a message and puts focus on the box at fault. A blank years or months box is
    ''' written back as "0" before it is used.
    ''' </summary>
    Private Sub cmdCalculate_Click(sender As Object, e As EventArgs) Handles cmdCalculate.Click
        If txtInstalment.Text = "" Then
            MsgBox("Amount cannot be blank")
            txtInstalment.Focus()
            Exit Sub
        End If
        If txtInterestRate.Text = "" Then
            MsgBox("Annual Inteest cannot be blank")
            txtInterestRate.Focus()
            Exit Sub
        End If
        ' Here, as in the key handlers, modevalue and MonthsInMode are set from the combo text.
        If ComboMode.Text <> "" Then
            If txtYEARS.Text = "" Then
                txtYEARS.Text = 0
            End If

            If Val(txtYEARS.Text) >= 0 Then
                If txtMonths.Text = "" Then
                    txtMonths.Text = "0"
                End If
                ' The range is 0 to 12 inclusive. A value of 12 in a yearly mode adds one whole
                ' period through the Int step below.
                If Val(txtMonths.Text) <= 12 And Val(txtMonths.Text) >= 0 Then
                    If ComboMode.Text = "Yearly" Then
                        modevalue = 1
                        MonthsInMode = 12
                    ElseIf ComboMode.Text = "Half Yearly" Then
                        modevalue = 2
                        MonthsInMode = 6
                    ElseIf ComboMode.Text = "Quarterly" Then
                        modevalue = 4
                        MonthsInMode = 3
                    Else
                        modevalue = 12
                        MonthsInMode = 1
                    End If
                    ' Narrowing to Short requires years times modevalue to stay within 32767.
                    ' Example: 2 years quarterly gives 8, and 5 months adds Int(5/3) = 1, so
                    ' NPeriod is 9.
                    Dim NPeriod As Short = Val(txtYEARS.Text) * modevalue
                    NPeriod = NPeriod + Int(Val(txtMonths.Text) / MonthsInMode)
                    ' Per-period rate as a fraction. Example: 12 percent quarterly gives 12/400 =
                    ' 0.03.
                    Dim RPeriod As Double = Val(txtInterestRate.Text) / (modevalue * 100)
                    Dim MAmount As Double = 0
                    ' Months left over after whole periods. Example: 5 Mod 3 = 2. In monthly mode,
                    ' MonthsInMode is 1, so this is 0 and no simple interest is added.
                    Dim NMonths As Short = Val(Val(txtMonths.Text) Mod MonthsInMode)
                    ' Example: 1000 * 1.03^9 = 1304.77. The 2 leftover months then add 1304.77 *
                    ' 12 * 2 / 1200 = 26.10, so 1330.87 is shown.
                    MAmount = Val(txtInstalment.Text) * (1 + RPeriod) ^ NPeriod
                    MAmount = MAmount + (MAmount * Val(txtInterestRate.Text) * NMonths / 1200)
                    ' Math.Round with two digits uses the default midpoint-to-even rounding. The
                    ' Double is converted to text on assignment.
                    txtAccumulatedAmount.Text = Math.Round(MAmount, 2)
                Else
                    MsgBox("Months should be  with in range")
                    txtMonths.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("Years cannot be less than Zero ")
                txtYEARS.Focus()
                Exit Sub
            End If
        Else
            MsgBox("Compounding Mode cannot be blank")
            ComboMode.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Recomputes as soon as a mode is picked, without any blank checks. Val of an empty box is 0,
    ''' so a blank amount shows 0 and blank years or months count as zero.
    ''' </summary>
    Private Sub ComboMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboMode.SelectedIndexChanged
        If ComboMode.Text = "Yearly" Then
            modevalue = 1
            MonthsInMode = 12
        ElseIf ComboMode.Text = "Half Yearly" Then
            modevalue = 2
            MonthsInMode = 6
        ElseIf ComboMode.Text = "Quarterly" Then
            modevalue = 4
            MonthsInMode = 3
        Else
            modevalue = 12
            MonthsInMode = 1
        End If

        Dim NPeriod As Short = Val(txtYEARS.Text) * modevalue
        NPeriod = NPeriod + Int(Val(txtMonths.Text) / MonthsInMode)
        Dim RPeriod As Double = Val(txtInterestRate.Text) / (modevalue * 100)
        Dim MAmount As Double = 0
        Dim NMonths As Short = Val(Val(txtMonths.Text) Mod MonthsInMode)
        MAmount = Val(txtInstalment.Text) * (1 + RPeriod) ^ NPeriod
        MAmount = MAmount + (MAmount * Val(txtInterestRate.Text) * NMonths / 1200)
        txtAccumulatedAmount.Text = Math.Round(MAmount, 2)

    End Sub

    ''' <summary>
    ''' KeyPress fires before the character reaches the box. This handler accepts backspace (8), '.'
    ''' (46) and digits, and rejects all other keys. Its calculation therefore uses the text as it
    ''' was before the keystroke, and the TextChanged handler then recomputes with the new text.
    ''' </summary>
    Private Sub txtInstalment_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInstalment.KeyPress
        Dim iscans As Integer = Asc(e.KeyChar)
        Dim isDigit As Boolean = (iscans = 8) OrElse (iscans = 46) OrElse (iscans >= 48 AndAlso iscans <= 57)
        e.Handled = Not isDigit

        ' The live handlers leave quietly when a required box is empty or a value is out of range,
        ' and keep the last result. They show no message.
        If txtInstalment.Text = "" OrElse txtInterestRate.Text = "" OrElse ComboMode.Text = "" Then
            Exit Sub
        End If
        If txtYEARS.Text <> "" Then
            If Val(txtYEARS.Text) >= 0 Then

            Else
                Exit Sub
            End If
        End If
        If txtMonths.Text <> "" Then
            If Val(txtMonths.Text) <= 12 And Val(txtMonths.Text) >= 0 Then
            Else
                Exit Sub
            End If

        End If
        If ComboMode.Text = "Yearly" Then
            modevalue = 1
            MonthsInMode = 12
        ElseIf ComboMode.Text = "Half Yearly" Then
            modevalue = 2
            MonthsInMode = 6
        ElseIf ComboMode.Text = "Quarterly" Then
            modevalue = 4
            MonthsInMode = 3
        Else
            modevalue = 12
            MonthsInMode = 1
        End If
        ' Blank years or months are read as 0 by Val here. Unlike the Calculate path, the boxes
        ' are not rewritten.
        Dim NPeriod As Short = Val(txtYEARS.Text) * modevalue
        NPeriod = NPeriod + Int(Val(txtMonths.Text) / MonthsInMode)
        Dim RPeriod As Double = Val(txtInterestRate.Text) / (modevalue * 100)
        Dim NMonths As Short = Val(Val(txtMonths.Text) Mod MonthsInMode)
        Dim MAmount As Double = Val(txtInstalment.Text) * (1 + RPeriod) ^ NPeriod
        txtAccumulatedAmount.Text = Math.Round(MAmount + (MAmount * Val(txtInterestRate.Text) * NMonths / 1200), 2)

    End Sub

    ''' <summary>
    ''' Runs on every change to the amount, including pastes and deletions. This keeps the result in
    ''' line with the final text, which the KeyPress handler cannot see.
    ''' </summary>
    Private Sub txtInstalment_TextChanged(sender As Object, e As EventArgs) Handles txtInstalment.TextChanged
        If txtInstalment.Text = "" OrElse txtInterestRate.Text = "" OrElse ComboMode.Text = "" Then
            Exit Sub
        End If
        If txtYEARS.Text <> "" Then
            If Val(txtYEARS.Text) >= 0 Then

            Else
                Exit Sub
            End If
        End If
        If txtMonths.Text <> "" Then
            If Val(txtMonths.Text) <= 12 And Val(txtMonths.Text) >= 0 Then
            Else
                Exit Sub
            End If

        End If
        If ComboMode.Text = "Yearly" Then
            modevalue = 1
            MonthsInMode = 12
        ElseIf ComboMode.Text = "Half Yearly" Then
            modevalue = 2
            MonthsInMode = 6
        ElseIf ComboMode.Text = "Quarterly" Then
            modevalue = 4
            MonthsInMode = 3
        Else
            modevalue = 12
            MonthsInMode = 1
        End If
        Dim NPeriod As Short = Val(txtYEARS.Text) * modevalue
        NPeriod = NPeriod + Int(Val(txtMonths.Text) / MonthsInMode)
        Dim RPeriod As Double = Val(txtInterestRate.Text) / (modevalue * 100)
        Dim NMonths As Short = Val(Val(txtMonths.Text) Mod MonthsInMode)
        Dim MAmount As Double = Val(txtInstalment.Text) * (1 + RPeriod) ^ NPeriod
        txtAccumulatedAmount.Text = Math.Round(MAmount + (MAmount * Val(txtInterestRate.Text) * NMonths / 1200), 2)
    End Sub

    ''' <summary>
    ''' Follows the Calculate path, but moves focus to the first blank or invalid box instead of
    ''' showing a message. Each key released in the rate box either recomputes or redirects focus.
    ''' </summary>
    Private Sub txtInterestRate_KeyUp(sender As Object, e As KeyEventArgs) Handles txtInterestRate.KeyUp
        If txtInstalment.Text = "" Then
            txtInstalment.Focus()
            Exit Sub
        End If
        If txtInterestRate.Text = "" Then
            txtInterestRate.Focus()
            Exit Sub
        End If
        If ComboMode.Text <> "" Then
            If txtYEARS.Text = "" Then
                txtYEARS.Text = 0
            End If

            If Val(txtYEARS.Text) >= 0 Then
                If txtMonths.Text = "" Then
                    txtMonths.Text = "0"
                End If
                If Val(txtMonths.Text) <= 12 And Val(txtMonths.Text) >= 0 Then
                    If ComboMode.Text = "Yearly" Then
                        modevalue = 1
                        MonthsInMode = 12
                    ElseIf ComboMode.Text = "Half Yearly" Then
                        modevalue = 2
                        MonthsInMode = 6
                    ElseIf ComboMode.Text = "Quarterly" Then
                        modevalue = 4
                        MonthsInMode = 3
                    Else
                        modevalue = 12
                        MonthsInMode = 1
                    End If
                    Dim NPeriod As Short = Val(txtYEARS.Text) * modevalue
                    NPeriod = NPeriod + Int(Val(txtMonths.Text) / MonthsInMode)
                    Dim RPeriod As Double = Val(txtInterestRate.Text) / (modevalue * 100)
                    Dim MAmount As Double = 0
                    Dim NMonths As Short = Val(Val(txtMonths.Text) Mod MonthsInMode)
                    MAmount = Val(txtInstalment.Text) * (1 + RPeriod) ^ NPeriod

                    ' Adds simple interest for the leftover months on the already compounded
                    ' amount, using the annual rate divided by 1200 per month.
                    MAmount = MAmount + (MAmount * Val(txtInterestRate.Text) * NMonths / 1200)
                    txtAccumulatedAmount.Text = Math.Round(MAmount, 2)
                Else

                    txtMonths.Focus()
                    Exit Sub
                End If
            Else

                txtYEARS.Focus()
                Exit Sub
            End If
        Else

            ComboMode.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Months accept only digits and backspace. Without '.', typed months are whole numbers, so the
    ''' Int and Mod steps split them exactly.
    ''' </summary>
    Private Sub txtMonths_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMonths.KeyPress
        Dim iscansf As Integer = Asc(e.KeyChar)
        Dim isDigit As Boolean = (iscansf = 8) OrElse (iscansf >= 48 AndAlso iscansf <= 57)
        If Not isDigit Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub
    ''' <summary>
    ''' Recomputes after each key in the months box, so the result follows the value the user has
    ''' just typed.
    ''' </summary>
    Private Sub txtMonths_KeyUp(sender As Object, e As KeyEventArgs) Handles txtMonths.KeyUp
        If txtInstalment.Text = "" OrElse txtInterestRate.Text = "" OrElse ComboMode.Text = "" Then
            Exit Sub
        End If
        If txtYEARS.Text <> "" Then
            If Val(txtYEARS.Text) >= 0 Then

            Else
                Exit Sub
            End If
        End If
        If txtMonths.Text <> "" Then
            If Val(txtMonths.Text) <= 12 And Val(txtMonths.Text) >= 0 Then
            Else
                Exit Sub
            End If

        End If
        If ComboMode.Text = "Yearly" Then
            modevalue = 1
            MonthsInMode = 12
        ElseIf ComboMode.Text = "Half Yearly" Then
            modevalue = 2
            MonthsInMode = 6
        ElseIf ComboMode.Text = "Quarterly" Then
            modevalue = 4
            MonthsInMode = 3
        Else
            modevalue = 12
            MonthsInMode = 1
        End If

        Dim MAmount As Double = 0
        Dim NPeriod As Short = Val(txtYEARS.Text) * modevalue
        NPeriod = NPeriod + Int(Val(txtMonths.Text) / MonthsInMode)
        Dim RPeriod As Double = Val(txtInterestRate.Text) / (modevalue * 100)
        MAmount = 0
        Dim NMonths As Short = Val(Val(txtMonths.Text) Mod MonthsInMode)
        MAmount = Val(txtInstalment.Text) * (1 + RPeriod) ^ NPeriod
        txtAccumulatedAmount.Text = Math.Round(MAmount + (MAmount * Val(txtInterestRate.Text) * NMonths / 1200), 2)

    End Sub

    ''' <summary>
    ''' On leaving the box, a blank value becomes "0", anything above 11 becomes "11" and anything
    ''' below 1 becomes "0". Example: "12" becomes "11", which in yearly mode gives 0 whole periods
    ''' and 11 months of simple interest.
    ''' </summary>
    Private Sub txtMonths_Leave(sender As Object, e As EventArgs) Handles txtMonths.Leave
        If String.IsNullOrEmpty(txtMonths.Text) Then
            txtMonths.Text = "0"
        Else
            Dim newValue As Double = Val(txtMonths.Text)
            If newValue > 11 Then
                txtMonths.Text = "11"
            End If
            If newValue < 1 Then
                txtMonths.Text = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Years accept only digits and backspace, so a typed value cannot be negative.
    ''' </summary>
    Private Sub txtYEARS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYEARS.KeyPress
        Dim iscans As Integer = Asc(e.KeyChar)
        Dim isDigit As Boolean = (iscans = 8) OrElse (iscans >= 48 AndAlso iscans <= 57)
        If Not isDigit Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Recomputes after each key in the years box, with the same guards as the other live handlers.
    ''' </summary>
    Private Sub txtYEARS_KeyUp(sender As Object, e As KeyEventArgs) Handles txtYEARS.KeyUp
        If txtInstalment.Text = "" OrElse txtInterestRate.Text = "" OrElse ComboMode.Text = "" Then
            Exit Sub
        End If
        If txtYEARS.Text <> "" Then
            If Val(txtYEARS.Text) >= 0 Then

            Else
                Exit Sub
            End If
        End If
        If txtMonths.Text <> "" Then
            If Val(txtMonths.Text) <= 12 And Val(txtMonths.Text) >= 0 Then
            Else
                Exit Sub
            End If

        End If
        If ComboMode.Text = "Yearly" Then
            modevalue = 1
            MonthsInMode = 12
        ElseIf ComboMode.Text = "Half Yearly" Then
            modevalue = 2
            MonthsInMode = 6
        ElseIf ComboMode.Text = "Quarterly" Then
            modevalue = 4
            MonthsInMode = 3
        Else
            modevalue = 12
            MonthsInMode = 1
        End If
        Dim NPeriod As Short = Val(txtYEARS.Text) * modevalue
        NPeriod = NPeriod + Int(Val(txtMonths.Text) / MonthsInMode)
        Dim RPeriod As Double = Val(txtInterestRate.Text) / (modevalue * 100)
        Dim NMonths As Short = Val(Val(txtMonths.Text) Mod MonthsInMode)
        Dim MAmount As Double = Val(txtInstalment.Text) * (1 + RPeriod) ^ NPeriod

        txtAccumulatedAmount.Text = Math.Round(MAmount + (MAmount * Val(txtInterestRate.Text) * NMonths / 1200), 2)

    End Sub

End Class
