''' <summary>
''' Computes a discounted income total for a financial-plan sheet. Load sets defaults, key-press
''' handlers limit the growth-rate and years boxes to digits, the decimal point and backspace, and
''' the calculate button checks the inputs, lists projected yearly income in ComboIncome and sums
''' its present value into txtHLV. Income is built in a 1-based array first, then read back from the
''' last year down. calDone is cleared on load and set once the years pass validation.
''' </summary>
Public Class frmFinPlanSheet11
    Dim calDone As Boolean

    ''' <summary>
    ''' Places the form at a fixed position, clears calDone and the income list, and seeds the
    ''' discount rate with 6 percent.
    ''' </summary>
    Private Sub frmFinPlanSheet11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = 319
        Me.Top = 0
        calDone = False
        With Me
            ComboIncome.Items.Clear()
            txtDiscountRate.Text = "6"
            txtGrowthRate.Visible = True

            Label1.Visible = True
            Label5.Visible = True
        End With
    End Sub
    ''' <summary>
    ''' Lets through only '.', backspace and digits; any other key is marked handled so it never
    ''' reaches the box.
    ''' </summary>
    Private Sub txtGrowthRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGrowthRate.KeyPress
        Select Case Asc(e.KeyChar)
            Case 46, 8
                e.Handled = False
            Case 48 To 57
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' A second handler on the same event reaches the same result through flags: digits, '.' and
    ''' backspace leave isDecimalanother True and pass, while any other key sets hasDecimal, the Not
    ''' test fails and the key is swallowed. Both handlers agree, so their run order does not
    ''' matter.
    ''' </summary>
    Private Sub txtGrowthRate_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGrowthRate.KeyPress
        Dim isDecimalanother As Boolean
        Dim isDecimal As Boolean = False
        Dim hasDecimal As Boolean = False
        Select Case Asc(e.KeyChar)
            Case 46, 8

            Case 48 To 57
                isDecimal = True
            Case Else
                isDecimal = False
                isDecimalanother = False
                hasDecimal = True
        End Select
        If Not (isDecimal = False AndAlso hasDecimal = True) Then
            isDecimal = False
            isDecimalanother = True
        End If

        hasDecimal = False
        If isDecimalanother = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub
    ''' <summary>
    ''' Same flag-based filter for the years box, so '.' is accepted here too.
    ''' </summary>
    Private Sub txtYears_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYears.KeyPress
        Dim isDecimalanother As Boolean
        Dim isDecimal As Boolean = False
        Dim hasDecimal As Boolean = False
        Select Case Asc(e.KeyChar)
            Case 46, 8

            Case 48 To 57
                isDecimal = True
            Case Else
                isDecimal = False
                isDecimalanother = False
                hasDecimal = True
        End Select
        If Not (isDecimal = False AndAlso hasDecimal = True) Then
            isDecimal = False
            isDecimalanother = True
        End If

        hasDecimal = False
        If isDecimalanother = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub cmdCalHLV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalHLV.Click
        Dim Income() As Double, NoOfYrs As Short, i As Short, Disc As Double
        Dim D As Double, YearHLV As Short

        With Me
            ' Clearing txtHLV makes Val read it as 0 when the summing loop starts.
            txtHLV.Text = ""
            ComboIncome.Items.Clear()

            If txtAnnualDisposeableIncome.Text = "" Then
                MsgBox("Annual Disposeable Imcome cannot be blank")
                txtAnnualDisposeableIncome.Focus()
            Else
                If txtYears.Text = "" Then
                    MsgBox("Years cannot be blank")
                    txtYears.Focus()
                Else
                    ' Stops unless one of the two income options is checked; the growth rate is
                    ' required only for the increasing option.
                    If OptionConstant.Checked = False Then
                        If OptionIncreasing.Checked = False Then
                            MsgBox("Click Option")
                            OptionIncreasing.Focus()
                            Exit Sub
                        End If
                    End If
                    If OptionIncreasing.Checked = False Then
                        If OptionConstant.Checked = False Then
                            MsgBox("Click Option")
                            OptionIncreasing.Focus()
                            Exit Sub
                        End If
                    End If
                    If OptionIncreasing.Checked = True Then
                        If txtGrowthRate.Text = "" Then
                            MsgBox("Growth Rate cannot be blank")
                            txtGrowthRate.Focus()
                            Exit Sub
                        End If
                    End If
                    If txtDiscountRate.Text = "" Then
                        MsgBox("Discount Rate cannot be blank")
                        txtDiscountRate.Focus()
                        Exit Sub
                    End If
                    ReDim Income(101)
                    i = 0
                    ' Clamps years minus one to 0..101 so the range test below refuses it. For
                    ' example, 10 years gives 9 further years, and 1 year gives 0, which is
                    ' rejected.
                    NoOfYrs = Math.Max(Math.Min(Val(txtYears.Text) - 1, 101), 0)
                    If NoOfYrs < 1 Or NoOfYrs > 100 Then
                        MsgBox("Years Incorrect")
                        txtYears.Focus()
                    Else
                        calDone = True
                        ' Projection labels start at next year; the first income entry is labelled
                        ' with the current year.
                        YearHLV = Year(Today) + 1
                        i = 1
                        Income(i) = Val(txtAnnualDisposeableIncome.Text)
                        ComboIncome.Items.Add("Income in Year " & Str(YearHLV - 1) & "..." & Str(Income(i)))

                        ComboIncome.Text = "Income in Year " & Str(YearHLV - 1) & "..." & Str(Income(i))

                        ' Fills Income(2) onward by copying the previous year or growing it by the
                        ' growth rate, rounded to whole units: 1000 at 10% gives 1100, then 1210.
                        ' On exit, i equals the entered years, at most 101.
                        Do While NoOfYrs > 0
                            If OptionIncreasing.Checked = False Then
                                Income(i + 1) = Income(i)
                            Else
                                Income(i + 1) = Math.Round(Income(i) * (1 + Val(txtGrowthRate.Text) / 100), 0)
                            End If
                            ComboIncome.Items.Add("Income in Year " & Str(YearHLV) & "..." & Str(Income(i + 1)))
                            NoOfYrs = NoOfYrs - 1
                            YearHLV = YearHLV + 1
                            i = i + 1
                        Loop
                        ' Adds Income(i)/(1+rate)^(i-1) from the last year down, rounding the
                        ' running total after each addition, so year 1 is undiscounted. For 100000
                        ' constant over 3 years at 6%, 88999.6 rounds to 89000, adding 94339.6
                        ' gives 183340, and adding 100000 gives 283340.
                        Do While i > 0
                            D = Val(txtHLV.Text)
                            Disc = Income(i)
                            Disc = Income(i) / (1 + (Val(txtDiscountRate.Text) / 100))
                            txtHLV.Text = Math.Round(Val(txtHLV.Text) + Income(i) / (1 + Val(txtDiscountRate.Text) / 100) ^ (i - 1), 0)
                            i = i - 1
                        Loop
                    End If
                End If
            End If
        End With
    End Sub

End Class
