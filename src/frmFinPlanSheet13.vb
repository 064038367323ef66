' Form that turns a regular instalment into a single lump sum. On load it resets its controls,
' fills both combo boxes with "01" to "60" and sets the interest rate to 7. The Calculate button
' checks the inputs in a fixed order and stops at the first failure with a message. It then
' discounts every instalment to the present at a per-period rate and writes the rounded total to
' txtDepositAmount. Months gives the length of one period in months and Duration the number of
' years, so the period count is years times 12 divided by months.
Imports gbl = Perfect_Agent_Plus.Module3.q
Public Class frmFinPlanSheet13

    Private Sub frmFinPlanSheet13_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        u.FrmControlClear(Me)

        ' Clearing first keeps the 60 entries from being added on top of any items already in the
        ' lists.
        ComboMonths.Items.Clear()
        ComboDuration.Items.Clear()

        MonthsFill()
        DurationFill()
        txtInterestRate.Text = "7"
    End Sub

    ''' <summary>
    ''' Adds the two-digit strings "01" to "60". Val later reads them as 1 to 60, so the leading
    ''' zero does not change the number.
    ''' </summary>
    Private Sub MonthsFill()
        ComboMonths.Items.Add("01")
        ComboMonths.Items.Add("02")
        ComboMonths.Items.Add("03")
        ComboMonths.Items.Add("04")
        ComboMonths.Items.Add("05")
        ComboMonths.Items.Add("06")
        ComboMonths.Items.Add("07")
        ComboMonths.Items.Add("08")
        ComboMonths.Items.Add("09")

        ComboMonths.Items.Add("10")
        ComboMonths.Items.Add("11")
        ComboMonths.Items.Add("12")
        ComboMonths.Items.Add("13")
        ComboMonths.Items.Add("14")
        ComboMonths.Items.Add("15")
        ComboMonths.Items.Add("16")
        ComboMonths.Items.Add("17")
        ComboMonths.Items.Add("18")
        ComboMonths.Items.Add("19")

        ComboMonths.Items.Add("20")
        ComboMonths.Items.Add("21")
        ComboMonths.Items.Add("22")
        ComboMonths.Items.Add("23")
        ComboMonths.Items.Add("24")
        ComboMonths.Items.Add("25")
        ComboMonths.Items.Add("26")
        ComboMonths.Items.Add("27")
        ComboMonths.Items.Add("28")
        ComboMonths.Items.Add("29")

        ComboMonths.Items.Add("30")
        ComboMonths.Items.Add("31")
        ComboMonths.Items.Add("32")
        ComboMonths.Items.Add("33")
        ComboMonths.Items.Add("34")
        ComboMonths.Items.Add("35")
        ComboMonths.Items.Add("36")
        ComboMonths.Items.Add("37")
        ComboMonths.Items.Add("38")
        ComboMonths.Items.Add("39")

        ComboMonths.Items.Add("40")
        ComboMonths.Items.Add("41")
        ComboMonths.Items.Add("42")
        ComboMonths.Items.Add("43")
        ComboMonths.Items.Add("44")
        ComboMonths.Items.Add("45")
        ComboMonths.Items.Add("46")
        ComboMonths.Items.Add("47")
        ComboMonths.Items.Add("48")
        ComboMonths.Items.Add("49")

        ComboMonths.Items.Add("50")
        ComboMonths.Items.Add("51")
        ComboMonths.Items.Add("52")
        ComboMonths.Items.Add("53")
        ComboMonths.Items.Add("54")
        ComboMonths.Items.Add("55")
        ComboMonths.Items.Add("56")
        ComboMonths.Items.Add("57")
        ComboMonths.Items.Add("58")
        ComboMonths.Items.Add("59")
        ComboMonths.Items.Add("60")
    End Sub

    ''' <summary>
    ''' Computes the sum of Instalment / (1 + r/100)^k for k = 1 to the period count. For example,
    ''' 1000 with Months 12, Year 2 and rate 7 gives 1000/1.07^2 + 1000/1.07, which is 873.44 +
    ''' 934.58, shown as 1808.
    ''' </summary>
    Private Sub cmdCalculate_Click(sender As Object, e As EventArgs) Handles cmdCalculate.Click
        Dim InterestAmount As Double
        Dim Nper As Double = 0
        Dim FutureValue As Double = 0

        Dim MonthsCompounded As Short = 0
        Dim YearReturn As Double
        Dim Periodicity As Short


        ' Blank checks come before the numeric checks, so an empty field reports "cannot be blank"
        ' rather than "numeric only".
        If txtInstalment.Text = "" Then
            MsgBox("Pension Amount cannot be blank", MsgBoxStyle.Information, gbl.strCompany)
            txtInstalment.Focus()
            Exit Sub
        End If

        If ComboMonths.Text = "" Then
            MsgBox("Months cannot be blank", MsgBoxStyle.Information, gbl.strCompany)
            ComboMonths.Focus()
            Exit Sub
        End If

        If txtInterestRate.Text = "" Then
            MsgBox("Interest Rate cannot be blank", MsgBoxStyle.Information, gbl.strCompany)
            txtInterestRate.Focus()
            Exit Sub
        End If

        If ComboDuration.Text = "" Then
            MsgBox("Year cannot be blank", MsgBoxStyle.Information, gbl.strCompany)
            ComboDuration.Focus()
            Exit Sub
        End If

        ' Year must pass IsNumeric before CDbl on the next check, so CDbl never sees non-numeric
        ' text here.
        If Not IsNumeric(ComboDuration.Text) Then
            MsgBox("Year has to be numeric only", MsgBoxStyle.Information, gbl.strCompany)
            ComboDuration.Focus()
            Exit Sub
        End If

        ' Only an upper limit of 60 years is tested, and this path leaves focus where it is.
        If CDbl(ComboDuration.Text) > 60 Then
            MsgBox("Working for provided for Pension for over 60 years", MsgBoxStyle.Information, gbl.strCompany)
            Exit Sub
        End If

        If Not IsNumeric(txtInterestRate.Text) Then
            MsgBox("Interest Rate has to be numeric only", MsgBoxStyle.Information, gbl.strCompany)
            txtInterestRate.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtInstalment.Text) Then
            MsgBox("Instalment has to be numeric only", MsgBoxStyle.Information, gbl.strCompany)
            txtInstalment.Focus()
            Exit Sub
        End If

        ' The rate is read with Val and accepted when it lies between 0 and 20, both ends
        ' included.
        If Not (Val(txtInterestRate.Text) < 0 Or Val(txtInterestRate.Text) > 20) Then
            ' The combo text is converted implicitly to Double. The earlier IsNumeric check
            ' guarantees this conversion succeeds.
            Nper = (ComboDuration.Text)
            YearReturn = Val(txtInterestRate.Text)
            Periodicity = Val(ComboMonths.Text)
            ' Scales the annual percentage to one period. With 7% and Months 3, the rate becomes 7
            ' * 3 / 12 = 1.75 per period.
            YearReturn = YearReturn * Periodicity / 12

            InterestAmount = Val(txtInstalment.Text)
            Dim Years As Double
            Dim interval As Short

            ' Despite the name, this holds the total number of months. For example, Year 2 gives
            ' 24.
            Years = Nper * 12

            ' The period length must divide the total months exactly. 24 months with Months 12
            ' passes, but 12 months with Months 5 leaves 2 and shows the message. If Months reads
            ' as 0 through Val, Mod on a Double gives NaN, the test fails and the message is
            ' shown.
            If Years Mod Periodicity <= 0 Then
                ' This is the number of periods, at most 60 * 12 / 1 = 720, so it fits in a Short.
                interval = Years / Periodicity
                ' Counts down from the last period to the first, so the first term added is
                ' discounted the most. With interval 2 the divisors are 1.07^2 and then 1.07.
                Do While interval > 0
                    MonthsCompounded = MonthsCompounded + 1
                    FutureValue = FutureValue + (InterestAmount / ((1 + YearReturn / 100) ^ interval))

                    interval = interval - 1
                    InterestAmount = Val(txtInstalment.Text)
                Loop
                FutureValue = FutureValue * 1#
                ' Rounds to a whole amount. Str puts a leading space before a non-negative number
                ' in the text box.
                FutureValue = Math.Round(FutureValue, 0)

                txtDepositAmount.Text = Str(FutureValue)
            Else
                MsgBox("Total Pension Period not completely divisble by Pension Periodicity.", MsgBoxStyle.Information, gbl.strCompany)
            End If
        Else
            MsgBox("Interest rate to be within 0 - 25 range", MsgBoxStyle.Information, gbl.strCompany)
            txtInterestRate.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fills the year list with "01" to "60", the same ceiling that Calculate enforces for typed
    ''' years.
    ''' </summary>
    Private Sub DurationFill()
        ComboDuration.Items.Add("01")
        ComboDuration.Items.Add("02")
        ComboDuration.Items.Add("03")
        ComboDuration.Items.Add("04")
        ComboDuration.Items.Add("05")
        ComboDuration.Items.Add("06")
        ComboDuration.Items.Add("07")
        ComboDuration.Items.Add("08")
        ComboDuration.Items.Add("09")

        ComboDuration.Items.Add("10")
        ComboDuration.Items.Add("11")
        ComboDuration.Items.Add("12")
        ComboDuration.Items.Add("13")
        ComboDuration.Items.Add("14")
        ComboDuration.Items.Add("15")
        ComboDuration.Items.Add("16")
        ComboDuration.Items.Add("17")
        ComboDuration.Items.Add("18")
        ComboDuration.Items.Add("19")

        ComboDuration.Items.Add("20")
        ComboDuration.Items.Add("21")
        ComboDuration.Items.Add("22")
        ComboDuration.Items.Add("23")
        ComboDuration.Items.Add("24")
        ComboDuration.Items.Add("25")
        ComboDuration.Items.Add("26")
        ComboDuration.Items.Add("27")
        ComboDuration.Items.Add("28")
        ComboDuration.Items.Add("29")

        ComboDuration.Items.Add("30")
        ComboDuration.Items.Add("31")
        ComboDuration.Items.Add("32")
        ComboDuration.Items.Add("33")
        ComboDuration.Items.Add("34")
        ComboDuration.Items.Add("35")
        ComboDuration.Items.Add("36")
        ComboDuration.Items.Add("37")
        ComboDuration.Items.Add("38")
        ComboDuration.Items.Add("39")

        ComboDuration.Items.Add("40")
        ComboDuration.Items.Add("41")
        ComboDuration.Items.Add("42")
        ComboDuration.Items.Add("43")
        ComboDuration.Items.Add("44")
        ComboDuration.Items.Add("45")
        ComboDuration.Items.Add("46")
        ComboDuration.Items.Add("47")
        ComboDuration.Items.Add("48")
        ComboDuration.Items.Add("49")

        ComboDuration.Items.Add("50")
        ComboDuration.Items.Add("51")
        ComboDuration.Items.Add("52")
        ComboDuration.Items.Add("53")
        ComboDuration.Items.Add("54")
        ComboDuration.Items.Add("55")
        ComboDuration.Items.Add("56")
        ComboDuration.Items.Add("57")
        ComboDuration.Items.Add("58")
        ComboDuration.Items.Add("59")
        ComboDuration.Items.Add("60")

    End Sub

    ''' <summary>
    ''' Lets only Backspace (code 8) and the digits 0 to 9 through. Any other key, Enter included,
    ''' is marked handled and never reaches the text box.
    ''' </summary>
    Private Sub txtInstalment_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInstalment.KeyPress
        Dim b As Boolean = Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9"))
        e.Handled = Not b
        ' Enter is already suppressed by the filter above. This block only moves the focus on.
        If e.KeyChar = Chr(13) Then

            ' sender.name is resolved at run time. Because this handler is wired only to
            ' txtInstalment, Enter always moves focus to ComboMonths and the other two branches
            ' are never reached.
            If sender.name = "txtInstalment" Then
                ComboMonths.Focus()
                e.Handled = True

            ElseIf sender.name = "ComboMonths" Then
                ComboDuration.Focus()
                e.Handled = True

            ElseIf sender.name = "ComboDuration" Then
                cmdCalculate.Focus()
                e.Handled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Works out a flag from Backspace, the decimal point (46) and digits.
    ''' </summary>
    Private Sub txtInterestRate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInterestRate.KeyPress
        Dim n As Boolean
        Dim b As Boolean = False
        Dim dc As Boolean = False
        If Not (Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46) Then
            b = Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")
            If Not b Then
                n = False
                dc = True
            End If
        End If
        If Not (Not b And dc) Then
            b = False
            n = True
        End If
        dc = False
        e.Handled = Not n
        ' This assignment replaces the value set on the line before. Only the result of
        ' ModuleEP2.z.NumbersOnly decides whether the key is kept.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtInterestRate)
    End Sub


End Class
