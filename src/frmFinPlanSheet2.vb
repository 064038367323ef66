' Turns a required monthly amount into a savings plan. It grows the amount by compound inflation
' over a number of years and sizes a fund whose yearly return at the return rate would pay twelve
' such months. It then finds the deposit that builds that fund at an interest rate, paid yearly,
' half-yearly, quarterly, monthly or weekly, plus the single sum needed now. All state lives in
' the form's text boxes: each handler reads other boxes with Val and writes rounded results back,
' so later steps read earlier steps' rounded text. The interest handler reads the fund box that
' the inflation and return handlers fill, so it must run after them.
Imports System
Imports System.Data.SQLite
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Drawing.Font
Imports System.Net.Mime
Imports System.Windows.Forms

Public Class frmFinPlanSheet2

    Private Sub frmFinPlanSheet2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub

    ''' <summary>
    ''' Each assignment raises that box's TextChanged handler as it runs. Inflation goes first: with
    ''' the amount box blank, Val gives 0, so the inflated boxes show 0. Return rate comes next and
    ''' sets the fund to 0. Interest rate is last, and its guard stops it while the monthly amount
    ''' is blank. frmBlank restores the first two defaults but not this interest rate.
    ''' </summary>
    Private Sub frmFinPlanSheet2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtInflationRate.Text = "3.5"
        Me.txtReturnRate.Text = "7.5"
        Me.txtIntRate.Text = "9"

    End Sub

    ''' <summary>
    ''' Checks the input boxes in turn, stops at the first blank one and focuses it, then calls the
    ''' handlers directly in dependency order.
    ''' </summary>
    Private Sub cmdReCal_Click(sender As Object, e As EventArgs) Handles cmdReCal.Click
        If txtMlyPenReqd.Text = "" Then
            MsgBox("Monthly Pension cannot be null")
            txtMlyPenReqd.Focus()
            Exit Sub
        End If
        If txtAfterYears.Text = "" Then
            MsgBox("Years cannot be blank")
            txtAfterYears.Focus()
            Exit Sub
        End If
        If txtInflationRate.Text = "" Then
            MsgBox("Inflation Rate cannot be blank")
            txtInflationRate.Focus()
            Exit Sub
        End If
        If txtReturnRate.Text <> "" Then
            ' Inflation fills the inflated amounts and the fund, and return rate refreshes or
            ' clears the fund. Both must finish before the interest handler reads the fund.
            txtInflationRate_TextChanged(txtInflationRate, New EventArgs)
            txtReturnRate_TextChanged(txtReturnRate, New EventArgs)
            ' This check comes after the two calls above, so a blank interest rate still leaves a
            ' freshly computed fund on screen before the message.
            If txtIntRate.Text <> "" Then
                txtIntRate_TextChanged(txtIntRate, New EventArgs)
            Else
                MsgBox("Interest Rate cannot be blank")
                txtIntRate.Focus()
                Exit Sub
            End If
        Else
            MsgBox("Return Rate cannot be blank")
            txtReturnRate.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Blanks only TextBoxes that are direct children of frm, since Controls does not reach boxes
    ''' inside containers, then restores two defaults on this form. Each cleared box with a handler
    ''' raises its TextChanged, so recalculations run during the loop against partly cleared values.
    ''' </summary>
    Public Sub frmBlank(ByRef frm As Form)
        For Each ctrl As Control In frm.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
            End If
        Next
        Me.txtReturnRate.Text = "7.5"
        Me.txtInflationRate.Text = "3.5"
    End Sub


    Private Sub txtInflationRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInflationRate.KeyPress
        'only allow number, decimal point & decimal places value
        Dim checkValue As Boolean
        Dim isNumber, checkDecimal As Boolean
        isNumber = False
        checkDecimal = False
        Select Case Asc(e.KeyChar)
            Case 8, 46 '8 is backspace key, 46 is decimal point
            Case Else
                isNumber = (Asc(e.KeyChar) >= Asc("0") AndAlso Asc(e.KeyChar) <= Asc("9"))
                If Not isNumber Then
                    checkValue = False
                    checkDecimal = True
                End If
        End Select

        ' For a digit, isNumber is True. For backspace or '.', both flags are False. Either way
        ' this test passes and checkValue becomes True; only another character, which set
        ' checkDecimal, keeps checkValue False.
        If Not (isNumber = False And checkDecimal = True) Then
            isNumber = False
            checkValue = True
        End If
        checkDecimal = False

        ' The e.Handled set here is replaced by the NumbersOnly call at the end of the handler,
        ' whose result alone decides whether the key is dropped.
        If Not checkValue Then
            e.Handled = True
        Else
            e.Handled = False
        End If

        'check only numeric value
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, Me.txtInflationRate)
    End Sub

    ''' <summary>
    ''' Accepts digits and backspace only, so typed years are whole, non-negative numbers. Enter,
    ''' '.' and '-' are dropped.
    ''' </summary>
    Private Sub txtAfterYears_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAfterYears.KeyPress
        Dim checkValue As Boolean
        Select Case Asc(e.KeyChar)
            Case 8 '8 is backspace key,
                checkValue = True
            Case Else
                If Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9") Then
                    checkValue = True
                Else
                    checkValue = False
                End If
        End Select
        If checkValue = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Skips recalculation only when the text is exactly "0", so "00" or an empty box still run it.
    ''' With an empty box the inflation handler treats years as 0 and leaves the amount unchanged,
    ''' while the interest handler's guard stops it. The return rate handler isn't needed because
    ''' the inflation handler refreshes the fund itself.
    ''' </summary>
    Private Sub txtAfterYears_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAfterYears.TextChanged

        If txtAfterYears.Text <> "0" Then
            txtInflationRate_TextChanged(txtInflationRate, New EventArgs)
            txtIntRate_TextChanged(txtIntRate, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Compound inflation, then twelve months, then a fund whose yearly return pays that. For 10000
    ''' a month at 3.5% over 20 years, 1.035^20 ≈ 1.98979 gives 19898, times 12 is 238776, and
    ''' 238776 * 100 / 7.5 gives a fund of 3183680.
    ''' </summary>
    Private Sub txtInflationRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInflationRate.TextChanged
        Dim vinfl As Double
        Dim vYrs As Double
        ' Val reads the leading number and stops at other text, so "3.5%" reads as 3.5 and a blank
        ' box as 0.
        vinfl = Val(txtInflationRate.Text)  'annual inflation %
        ' Val's Double is kept as Double, so a large year count does not overflow here.
        vYrs = Val(txtAfterYears.Text)  'after years
        ' Math.Round with no digit count rounds to a whole number, halves to even, and the Double
        ' goes into Text by implicit conversion.
        txtMlyAmtAfterInflation.Text = Math.Round(Val(txtMlyPenReqd.Text) * (1 + vinfl / 100) ^ vYrs)  'formula for inflated value of investment
        ' Reads back the already rounded monthly text, so the yearly figure is exactly 12 times
        ' the value shown.
        txtYlyAmtAfterInflation.Text = Math.Round(Val(txtMlyAmtAfterInflation.Text) * 12)  'formula for inflated value of investment
        ' With a zero, negative or blank return rate the fund box keeps its previous value rather
        ' than dividing by zero.
        If Val(txtReturnRate.Text) > 0 Then
            txtCorpusReqd.Text = Math.Round(Val(txtYlyAmtAfterInflation.Text) * 100 / Val(txtReturnRate.Text))
        End If
    End Sub

    Private Sub txtIntRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIntRate.KeyPress
        'only allow number, decimal point & decimal places value
        Dim checkValue As Boolean
        Dim isNumber, checkDecimal As Boolean
        isNumber = False
        checkDecimal = False
        Select Case Asc(e.KeyChar)
            Case 8, 46 '8 is backspace key, 46 is decimal point
            Case Else
                isNumber = (Asc(e.KeyChar) >= Asc("0") AndAlso Asc(e.KeyChar) <= Asc("9"))
                If Not isNumber Then
                    checkValue = False
                    checkDecimal = True
                End If
        End Select

        If Not (isNumber = False And checkDecimal = True) Then
            isNumber = False
            checkValue = True
        End If
        checkDecimal = False

        If Not checkValue Then
            e.Handled = True
        Else
            e.Handled = False
        End If

        'check only numeric value
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, Me.txtIntRate)
    End Sub
    ''' <summary>
    ''' Works out five deposit schedules and a lump sum for the fund in txtCorpusReqd. Each block
    ''' searches for the per-period factor m1 such that deposits of m1 at the start of each of N
    ''' periods, compounding at the period rate, grow to exactly 1 (m2); the instalment is that
    ''' factor times the fund. The blocks differ only in period count and rate, and each resets the
    ''' same locals first, so none depends on another's state.
    ''' </summary>
    Private Sub txtIntRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntRate.TextChanged
        Dim Ex_flag As Boolean = False
        ' n and j are Short. A year count above 32767, or a period count beyond that range, throws
        ' on conversion and ends in the Catch.
        Dim n, n1, n2, j As Short
        Dim m1, m2, m, m3 As Double
        Dim mx As Object
        ' On any exception the instalment boxes are cleared and a message is shown.
        Try

            ' The guard does not cover the interest or fund boxes: Val reads a blank interest rate
            ' as 0% and a blank fund as 0, giving zero instalments. When the guard fails, nothing
            ' is written and old results stay.
            If Not (txtMlyPenReqd.Text = "" Or txtAfterYears.Text = "" Or _
                    txtInflationRate.Text = "" Or txtMlyAmtAfterInflation.Text = "" Or _
                   txtReturnRate.Text = "") Then
                m1 = 0
                m2 = 1
                n1 = 0
                n2 = 0
                m3 = 1
                mx = 0
                n = Val(txtAfterYears.Text) 'Amt after years
                m1 = m1 + m3
                m = 0
                Dim r As Double = Val(txtIntRate.Text)
                ' Step search. m1 starts at 1 with step m3 = 1, and while the sum stays below 1,
                ' m1 climbs by the step. On overshooting, the step is undone, cut to a tenth and
                ' retaken. The seventh overshoot, at step 0.000001, ends the search, so m1 is the
                ' first value on that grid whose sum exceeds 1, at most 0.000001 above the exact
                ' factor.
                Do While True
                    If n2 = 0 Then    'making some factor
                        j = n 'n=after how many years............... for amt reqd 
                        ' Post-tested, so the body runs at least once, adding m1 times the growth
                        ' factor raised to powers N down to 1. With 0 years, j starts at 0, one
                        ' term m1 is added, the sum equals 1 at once and the factor stays 1, so
                        ' the instalment is the whole fund.
                        Do
                            m = m + m1 * (1 + r / 100) ^ j   'm1 is each item sum,......for giving different factors
                            j = j - 1
                        Loop While j > 0
                        ' Exact equality is rare with Doubles. It holds, for example, with 1 year
                        ' at 0%, where the first sum is already 1.
                        If m <> m2 Then     'main portion to give appropriate annaul final deposit amount needed
                            If m <= m2 Then     'root portion.........for adjusting main amount
                                m1 = m1 + m3
                            Else
                                n1 = n1 + 1
                                If n1 <= 6 Then     'deciding the level of accuracy of integer
                                    m1 = m1 - m3

                                    If m3 = 0 Then
                                        m3 = 1
                                    End If
                                    m3 = m3 / 10
                                    m1 = m1 + m3
                                Else
                                    txtAnnualInstalment.Text = m1
                                    Exit Do
                                End If
                            End If
                            m = 0
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                ' Final value is factor times fund, rounded to 2 decimals, replacing the raw
                ' factor written when the search ended. At 9% over 20 years the factor comes out
                ' near 0.017933, so a fund of 3183680 needs about 57,093 a year.
                txtAnnualInstalment.Text = Math.Round(m1 * Val(txtCorpusReqd.Text), 2)
                If Val(txtAnnualInstalment.Text) <= 10 Then
                    txtAnnualInstalment.Text = Math.Round(m1 * Val(txtCorpusReqd.Text), 2)
                Else
                    txtAnnualInstalment.Text = Math.Round(m1 * Val(txtCorpusReqd.Text), 2)
                End If
                '----------------------------------------------------------------------------------------------------
                m1 = 0
                m2 = 1
                n1 = 0
                n2 = 0
                m3 = 1
                mx = 0
                n = Val(txtAfterYears.Text) 'Amt after years
                m1 = m1 + m3
                m = 0
                r = Val(txtIntRate.Text)
                Do While True
                    If n2 = 0 Then    'making some factor
                        ' Half-yearly: the same search over twice as many periods at half the
                        ' annual rate.
                        j = n * 2 'n=after how many years............... for amt reqd 
                        Do
                            m = m + m1 * (1 + r / 200) ^ j   'm1 is each item sum,......for giving different factors
                            j = j - 1
                        Loop While j > 0
                        If m <> m2 Then     'main portion to give appropriate annaul final deposit amount needed
                            If m <= m2 Then     'root portion.........for adjusting main amount
                                m1 = m1 + m3
                            Else
                                n1 = n1 + 1
                                If n1 <= 6 Then     'deciding the level of accuracy of integer
                                    m1 = m1 - m3

                                    If m3 = 0 Then
                                        m3 = 1
                                    End If
                                    m3 = m3 / 10
                                    m1 = m1 + m3
                                Else
                                    txtHlyInstalment.Text = m1
                                    Exit Do
                                End If
                            End If
                            m = 0
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                txtHlyInstalment.Text = Math.Round(m1 * Val(txtCorpusReqd.Text), 2)
                If Val(txtHlyInstalment.Text) <= 10 Then
                    txtHlyInstalment.Text = Math.Round(Val(txtHlyInstalment.Text), 2)
                Else
                    txtHlyInstalment.Text = Math.Round(Val(txtHlyInstalment.Text), 2)
                End If
                '-----------------------------------------------------------------------------------------------------------
                m1 = 0
                m2 = 1
                n1 = 0
                n2 = 0
                m3 = 1
                mx = 0
                n = Val(txtAfterYears.Text) 'Amt after years
                m1 = m1 + m3
                m = 0
                r = Val(txtIntRate.Text)
                Do While True
                    If n2 = 0 Then    'making some factor
                        ' Quarterly: n*4 periods at r/400 each.
                        j = n * 4 'n=after how many years............... for amt reqd 
                        Do
                            m = m + m1 * (1 + r / 400) ^ j   'm1 is each item sum,......for giving different factors
                            j = j - 1
                        Loop While j > 0
                        If m <> m2 Then     'main portion to give appropriate annaul final deposit amount needed
                            If m <= m2 Then     'root portion.........for adjusting main amount
                                m1 = m1 + m3
                            Else
                                n1 = n1 + 1
                                If n1 <= 6 Then     'deciding the level of accuracy of integer
                                    m1 = m1 - m3

                                    If m3 = 0 Then
                                        m3 = 1
                                    End If
                                    m3 = m3 / 10
                                    m1 = m1 + m3
                                Else
                                    txtQlyInstalment.Text = m1
                                    Exit Do
                                End If
                            End If
                            m = 0
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                txtQlyInstalment.Text = Math.Round(m1 * Val(txtCorpusReqd.Text), 2)
                If Val(txtQlyInstalment.Text) <= 10 Then
                    txtQlyInstalment.Text = Math.Round(Val(txtQlyInstalment.Text), 2)
                Else
                    txtQlyInstalment.Text = Math.Round(Val(txtQlyInstalment.Text), 2)
                End If
                '------------------------------------------------- ----------------------------------------------------------
                m1 = 0
                m2 = 1
                n1 = 0
                n2 = 0
                m3 = 1
                mx = 0
                n = Val(txtAfterYears.Text) 'Amt after years
                m1 = m1 + m3
                m = 0
                r = Val(txtIntRate.Text)
                Do While True
                    If n2 = 0 Then    'making some factor
                        ' Monthly: n*12 periods at r/1200. From 2731 years the period count
                        ' exceeds the Short range and the Catch clears the boxes.
                        j = n * 12 'n=after how many years............... for amt reqd 
                        Do
                            m = m + m1 * (1 + r / 1200) ^ j   'm1 is each item sum,......for giving different factors
                            j = j - 1
                        Loop While j > 0
                        If m <> m2 Then     'main portion to give appropriate annaul final deposit amount needed
                            If m <= m2 Then     'root portion.........for adjusting main amount
                                m1 = m1 + m3
                            Else
                                n1 = n1 + 1
                                If n1 <= 6 Then     'deciding the level of accuracy of integer
                                    m1 = m1 - m3

                                    If m3 = 0 Then
                                        m3 = 1
                                    End If
                                    m3 = m3 / 10
                                    m1 = m1 + m3
                                Else
                                    txtMlyInstalment.Text = m1
                                    Exit Do
                                End If
                            End If
                            m = 0
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                txtMlyInstalment.Text = Math.Round(m1 * Val(txtCorpusReqd.Text), 2)
                If Val(txtMlyInstalment.Text) <= 10 Then
                    txtMlyInstalment.Text = Math.Round(Val(txtMlyInstalment.Text), 2)
                Else
                    txtMlyInstalment.Text = Math.Round(Val(txtMlyInstalment.Text), 2)
                End If
                '------------------------------------------------- ----------------------------------------------------------
                m1 = 0
                m2 = 1
                n1 = 0
                n2 = 0
                m3 = 1
                mx = 0
                n = Val(txtAfterYears.Text) 'Amt after years
                m1 = m1 + m3
                m = 0
                r = Val(txtIntRate.Text)
                Do While True
                    If n2 = 0 Then    'making some factor
                        ' Weekly: rate r/5200 over n*52 periods. From 631 years up, the period
                        ' count no longer fits in Short and the Catch below clears the boxes.
                        j = n * 52 'n=after how many years............... for amt reqd 
                        Do
                            m = m + m1 * (1 + r / 5200) ^ j   'm1 is each item sum,......for giving different factors
                            j = j - 1
                        Loop While j > 0
                        If m <> m2 Then     'main portion to give appropriate annaul final deposit amount needed
                            If m <= m2 Then     'root portion.........for adjusting main amount
                                m1 = m1 + m3
                            Else
                                n1 = n1 + 1
                                If n1 <= 6 Then     'deciding the level of accuracy of integer
                                    m1 = m1 - m3

                                    If m3 = 0 Then
                                        m3 = 1
                                    End If
                                    m3 = m3 / 10
                                    m1 = m1 + m3
                                Else
                                    txtWeeklyInstalment.Text = m1
                                    Exit Do
                                End If
                            End If
                            m = 0
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                txtWeeklyInstalment.Text = Math.Round(m1 * Val(txtCorpusReqd.Text), 2)
                If Val(txtWeeklyInstalment.Text) <= 10 Then
                    txtWeeklyInstalment.Text = Math.Round(Val(txtWeeklyInstalment.Text), 2)
                Else
                    txtWeeklyInstalment.Text = Math.Round(Val(txtWeeklyInstalment.Text), 2)
                End If


                ' Lump sum now: the fund discounted at the annual rate over n years, e.g. 3183680
                ' / 1.09^20 ≈ 568,067. It uses r and n as the weekly block set them, which read
                ' the same boxes.
                txtSinglePayment.Text = Math.Round(Val(txtCorpusReqd.Text) / (1 + r / 100) ^ n, 2)
            Else
                Ex_flag = True
            End If
        Catch ex As Exception
            ' Any failure in any block clears all six result boxes, including ones already filled
            ' by earlier blocks in this run.
            txtAnnualInstalment.Text = ""
            txtHlyInstalment.Text = ""
            txtQlyInstalment.Text = ""
            txtMlyInstalment.Text = ""
            txtWeeklyInstalment.Text = ""
            txtSinglePayment.Text = ""
            MsgBox("Instalments could not be worked out for these values")
        End Try
        Ex_flag = False
    End Sub

    Private Sub txtMlyPenReqd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMlyPenReqd.KeyPress
        Dim checkValue As Boolean
        Select Case Asc(e.KeyChar)
            Case 8 '8 is backspace key,
                checkValue = True
            Case Else
                If Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9") Then
                    checkValue = True
                Else
                    checkValue = False
                End If
        End Select
        If checkValue = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If

        ' Enter was already marked handled by the digit filter above, so no character is inserted;
        ' here it only moves focus to the years box.
        If e.KeyChar = Chr(13) Then
            If sender.name = "txtMlyPenReqd" Then
                txtAfterYears.Focus()
                e.Handled = True
            ElseIf sender.name = "txtAfterYears" Then
                cmdReCal.Focus()
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only while the box holds exactly "0" is the filter skipped: the message shows and e.Handled
    ''' keeps its default False, so the key still reaches the box. Otherwise it is the same filter
    ''' as the inflation box, with NumbersOnly deciding last.
    ''' </summary>
    Private Sub txtReturnRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReturnRate.KeyPress
        'only allow number, decimal point & decimal places value
        If txtReturnRate.Text <> "0" Then
            Dim checkValue As Boolean
            Dim isNumber, checkDecimal As Boolean
            isNumber = False
            checkDecimal = False
            Select Case Asc(e.KeyChar)
                Case 8, 46 '8 is backspace key, 46 is decimal point
                Case Else
                    isNumber = (Asc(e.KeyChar) >= Asc("0") AndAlso Asc(e.KeyChar) <= Asc("9"))
                    If Not isNumber Then
                        checkValue = False
                        checkDecimal = True
                    End If
            End Select

            If Not (isNumber = False And checkDecimal = True) Then
                isNumber = False
                checkValue = True
            End If
            checkDecimal = False

            If Not checkValue Then
                e.Handled = True
            Else
                e.Handled = False
            End If

            'check only numeric value
            e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, Me.txtReturnRate)
        Else : MsgBox("Return should be more than 0")
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only the fund. The instalment boxes keep their values until the interest handler
    ''' runs, as cmdReCal_Click does next. Blank or negative text matches neither branch, so the
    ''' fund keeps its last value.
    ''' </summary>
    Private Sub txtReturnRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReturnRate.TextChanged
        ' Any non-empty text whose value is 0, such as "0" or "0.0", shows the message and clears
        ' the fund.
        If txtReturnRate.Text <> "" AndAlso Val(txtReturnRate.Text) = 0 Then
            txtCorpusReqd.Text = ""
            MsgBox("Return should be more than 0")
        ElseIf Val(txtReturnRate.Text) > 0 Then
            ' Same formula as the inflation handler: at 7.5% the fund is 100 / 7.5 ≈ 13.33 times
            ' the yearly amount.
            txtCorpusReqd.Text = Math.Round(Val(txtYlyAmtAfterInflation.Text) * 100 / Val(txtReturnRate.Text))
        End If
    End Sub


End Class
