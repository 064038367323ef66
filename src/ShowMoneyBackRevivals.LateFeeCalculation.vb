' Works out how many premiums on a policy are overdue, the late fee and the total to pay, and
' shows these on the form. calLateFee splits today's date and the first-unpaid-premium date into
' parts and counts the overdue months. It then looks up a late-fee factor and a broken-period
' factor in the database named by m.strConnAgent. It shares the form fields mode, modevalue,
' round2 and rowNumber, and rowNumber is set by DGV_SelectionChanged. GetLateFeeAmt_New compounds
' interest itself for each overdue installment, measuring gaps with GetDateDiff, and returns a
' comma-separated string.
Imports System.Data.OleDb

Partial Public Class ShowMoneyBackRevivals
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters are untyped, so work on them is late-bound. The Do loop makes one pass for
    ''' yearly, half-yearly and quarterly modes and leaves through Exit Sub. For monthly mode the
    ''' first pass only detects the mode; the loop's tail then sets mode "M" and round1, so a second
    ''' pass skips the checks and does the calculation.
    ''' </summary>
    Private Sub calLateFee(ByVal xcombodocDD, ByVal xcombodocMM, ByVal xcombodocYYYY, ByVal xcomboMode, ByVal xmodevalue, _
                           ByVal xcomboFUPmm, ByVal xcomboFUPyyyy, ByVal xThisdayDD, ByVal xThisdayMM, ByVal xThisdayYYYY, ByVal xirate, ByVal xpremium)
        Dim monthly, singlePrem As Boolean
        Dim DueDD, DueMM, DueYYYY, yearly1 As Integer
        Dim FUPmm, FUPyyyy, ThisdayDD, ThisdayMM, ThisdayYYYY As Integer
        Dim FUPdd, Thisday As Double
        Dim DueDate1 As Integer
        Dim premium As Double

        monthly = False : singlePrem = False
        Dim daysinMonth() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Dim monthday() As Integer = daysinMonth


        ' Uses the clock year rather than any passed date. monthday and daysinMonth name the same
        ' array, so both see 29.
        If Now.Year Mod 4 = 0 Then
            monthday(1) = 29
        End If

        ThisdayDD2.Text = CStr(xThisdayDD)
        ThisdayMM2.Text = CStr(xThisdayMM)
        ThisdayYYYY2.Text = CStr(xThisdayYYYY)

        ' Counts months from year zero, so the comparison ignores the day: March 2023 gives 24279
        ' and May 2023 gives 24281.
        FUPdd = xcomboFUPyyyy * 12 + xcomboFUPmm
        Thisday = xThisdayYYYY * 12 + xThisdayMM

        DueDD = CInt(xcombodocDD)
        FUPmm = CInt(xcomboFUPmm)
        FUPyyyy = CInt(xcomboFUPyyyy)
        DueDate1 = CInt(xcombodocDD)
        DueMM = CInt(xcombodocMM)
        DueYYYY = CInt(xcombodocYYYY)
        DueDate1.ToString()
        DueMM.ToString()

        premium = CDbl(xpremium)

        ThisdayDD = CInt(xThisdayDD)
        ThisdayMM = CInt(xThisdayMM)
        ThisdayYYYY = CInt(xThisdayYYYY)

        Dim DueDD0, DueMM0, DueYYYY0 As Integer
        ' round1 marks the monthly second pass. round3 marks an unpaid premium in the current
        ' month whose day (from txtFUPdd) is still ahead; that case ends in "No Premium Due".
        Dim round1 As Boolean = False
        Dim round3 As Boolean = False
        Do
            If round1 = True OrElse FUPdd <= Thisday Then
                If round1 = False Then
                    If FUPdd = Thisday Then
                        round3 = ThisdayDD < Val(txtFUPdd.Text)
                    End If
                End If
                If round1 = True OrElse round3 = False Then
                    If round1 = False Then
                        ' Sets the shared months-per-installment and the mode letter used as the
                        ' lateFeeTable key. Any text other than the four known modes counts as
                        ' single premium: a message is shown and nothing is computed.
                        If xcomboMode = "Yearly" Then
                            modevalue = 12
                            mode = "Y"
                        ElseIf xcomboMode = "Half Yearly" Then
                            modevalue = 6
                            mode = "H"
                        ElseIf Not xcomboMode = "Quarterly" Then
                            monthly = xcomboMode = "Monthly"
                            If monthly = False Then
                                MsgBox("It is a Single Premium Policy.", MsgBoxStyle.Information, m.strCompany)
                                singlePrem = True
                            End If
                        Else
                            modevalue = 3
                            mode = "Q"
                        End If
                    End If

                    If round1 = True OrElse monthly = False Then
                        If round1 = True OrElse singlePrem = False Then

                            round1 = False
                            DueDD0 = 0
                            DueMM0 = 0
                            DueYYYY0 = 0
                            ' Subtracts by hand, borrowing a flat 30 days and then 12 months.
                            ' Example: today 10/05/2024, due day 20, unpaid since 02/2024 gives
                            ' days 40-20=20, months 2, years 0.
                            If ThisdayDD >= DueDD Then
                                DueDD0 = ThisdayDD - DueDD
                            Else
                                ThisdayDD = ThisdayDD + 30
                                ThisdayMM = ThisdayMM - 1
                                DueDD0 = ThisdayDD - DueDD
                            End If
                            If ThisdayMM >= FUPmm Then
                                DueMM0 = ThisdayMM - FUPmm
                            Else
                                ThisdayMM = ThisdayMM + 12
                                ThisdayYYYY = ThisdayYYYY - 1
                                DueMM0 = ThisdayMM - FUPmm
                            End If
                            DueYYYY0 = ThisdayYYYY - FUPyyyy

                            ' Counts overdue months, plus one when more than 14 days remain. A
                            ' result below 1 takes the grace-period Else branch, which always
                            ' fills the first box set.
                            yearly1 = (DueYYYY0 * 12) + DueMM0

                            If DueDD0 > 14 Then
                                If yearly1 > 0 Then
                                    yearly1 = yearly1 + 1
                                End If
                            End If
                            If yearly1 >= 1 Then

                                ' Recomputed without the day round-up, so paynos is the unpaid
                                ' installment plus one per full period: 7 months quarterly gives
                                ' Int(7/3)+1 = 3. The round-up is put back afterwards and affects
                                ' only rcriteria.
                                yearly1 = (DueYYYY0 * 12) + DueMM0

                                Dim paynos As Object = Int(yearly1 / modevalue) + 1

                                If DueDD0 > 14 Then
                                    yearly1 = yearly1 + 1
                                End If

                                ' Sets the months for broken-period interest: all of them for one
                                ' installment, otherwise those past the last full period. Example:
                                ' 7 months and 20 days quarterly gives 8 Mod 3 = 2.
                                Dim rcriteria As Integer = 0
                                If paynos = 1 Then
                                    rcriteria = yearly1
                                ElseIf paynos > 1 Then
                                    rcriteria = yearly1 Mod modevalue
                                End If

                                Dim conLF As New OleDbConnection(m.strConnAgent)
                                If conLF.State = ConnectionState.Open Then
                                    conLF.Close()
                                End If
                                conLF.Open()
                                Dim latefactor As Double = 0
                                Dim comLF As Object
                                ' OleDb binds ? by position, so the parameters must stay in the
                                ' order mode, count, rate.
                                comLF = "select Factor from lateFeeTable where mode = ? and count = ? and rate = ?"

                                Dim comFL As OleDbCommand = New OleDbCommand(comLF, conLF)
                                comFL.Parameters.AddWithValue("@mode", mode)
                                comFL.Parameters.AddWithValue("@count", paynos)
                                comFL.Parameters.AddWithValue("@rate", Val(xirate))
                                Dim readFL As OleDbDataReader = comFL.ExecuteReader

                                If readFL.Read Then
                                    latefactor = readFL.Item("factor")
                                End If


                                Dim bpi As Double = 0
                                Dim comBPI As Object = "select bpi from brokenperiodinterest where months=" & rcriteria

                                Dim comBPI1 As OleDbCommand = New OleDbCommand(comBPI, conLF)
                                Dim readBPI As OleDbDataReader = comBPI1.ExecuteReader

                                If readBPI.Read Then
                                    bpi = readBPI.Item("bpi")
                                End If

                                ' Total due is premium times factor, scaled by bpi only when a bpi
                                ' row exists. With no factor row it is 0. Example: premium 1000,
                                ' factor 3.2, paynos 3 gives 3200 due, 3000 outstanding and a late
                                ' fee of 200.
                                Dim txtTDue As Double = CDbl(xpremium * latefactor)
                                If bpi > 0 Then
                                    txtTDue = txtTDue * bpi
                                End If

                                ' round2 picks which result box set is filled. Survival benefit is
                                ' sum assured times grid column 5 over 100, for example 100000 ×
                                ' 15 / 100 = 15000, and it is taken off the total.
                                If round2 = True Then

                                    txtPremiumCount2.Text = CStr(paynos)
                                    txtosPremiumAmount2.Text = CStr(paynos * xpremium)
                                    txtlatefee2.Text = CStr(Math.Round(txtTDue - Val(txtosPremiumAmount2.Text), 0))
                                    txtTotalDues2.Text = CStr(Math.Round(txtTDue, 0))
                                    txtSB2.Text = Val(txtSA.Text) * Val(DGV.Item(5, rowNumber).Value) / 100
                                    txtNet2.Text = Val(txtTotalDues2.Text) - Val(txtSB2.Text)
                                Else

                                    txtPremiumCount.Text = CStr(paynos)
                                    txtosPremiumAmount.Text = CStr(paynos * xpremium)
                                    txtlatefee.Text = CStr(Math.Round(txtTDue - Val(txtosPremiumAmount.Text), 0))
                                    txtTotalDues.Text = CStr(Math.Round(txtTDue, 0))
                                    txtSB1.Text = Val(txtSA.Text) * Val(DGV.Item(5, rowNumber).Value) / 100
                                    txtNet1.Text = Val(txtTotalDues.Text) - Val(txtSB1.Text)
                                End If
                                conLF.Close()
                                conLF.Dispose()
                                conLF = Nothing
                            Else
                                MsgBox("Policy in grace period", MsgBoxStyle.Information, m.strCompany)
                                txtPremiumCount.Text = 1
                                txtosPremiumAmount.Text = CStr(xpremium)
                                txtlatefee.Text = ""
                                txtTotalDues.Text = CStr(xpremium)
                            End If

                        End If
                    End If
                End If

            Else
                MsgBox("No Premium Due", MsgBoxStyle.Information, m.strCompany)
            End If

            ' Any non-monthly pass ends here. If round3 is set, "No Premium Due" is shown once and
            ' round3 is cleared before Exit Sub.
            If monthly = False Then
                Do
                    If round3 = False Then
                        singlePrem = False
                        Exit Sub
                    Else
                        round3 = False
                        MsgBox("No Premium Due", MsgBoxStyle.Information, m.strCompany)
                    End If
                Loop
            End If

            monthly = False
            modevalue = 1
            mode = "M"

            round1 = True
        Loop While round1 = True
    End Sub

    ''' <summary>
    ''' Pads a single-digit day or month with a leading zero, so 5 becomes "05"; the year is left
    ''' unchanged.
    ''' </summary>
    Private Sub CreateMBRDfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load

        txtDDtoday.Text = CStr(Date.Today.Day)
        txtMMtoday.Text = CStr(Date.Today.Month)
        txtYYYYtoday.Text = CStr(Date.Today.Year)


        If Val(txtDDtoday.Text) < 10 Then
            txtDDtoday.Text = "0" & txtDDtoday.Text
        End If

        If Val(txtMMtoday.Text) < 10 Then
            txtMMtoday.Text = "0" & txtMMtoday.Text
        End If

    End Sub


    ''' <summary>
    ''' Visits only controls directly in frm.Controls, so boxes inside containers are untouched. It
    ''' has no declared return type and always returns 0.
    ''' </summary>
    Function frmBlank(ByRef frm As Form)
        For Each c As Control In frm.Controls
            If TypeOf c Is TextBox Then
                c.Text = ""
            End If
        Next
        Return 0
    End Function


    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        rowNumber = DGV.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Get difference between date.
    ''' </summary>
    ''' <param name="startDate">Starting date</param>
    ''' <param name="endDate">Ending date</param>
    ''' <param name="AgeType">Age Or Date in return</param>
    Public Function GetDateDiff(ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal AgeType As Boolean) As String
        GetDateDiff = String.Empty
        If startDate < endDate Then
            Dim tempTimeSpan As TimeSpan
            ''/// Get difference between days
            tempTimeSpan = endDate - startDate
            ' Lays the span onto the calendar from 1 January of year 1. Months are therefore
            ' measured on that calendar, not startDate's. Example: 12 Dec 2014 to 12 Dec 2015 is
            ' 365 days, giving 0002-01-01 and "01~00~00".
            Dim tempDate As Date = New Date(tempTimeSpan.Ticks)
            ''/// Get diff values
            Dim years As Integer = tempDate.Year - 1
            Dim months As Integer = tempDate.Month - 1
            Dim days As Integer = tempDate.Day - 1

            ''/// If we need age in return
            If AgeType = False Then
                ''/// return as 00~00~00 format
                Dim tempdiff() As String = New String() {years.ToString("00"), "~", months.ToString("00"), "~", days.ToString("00")}
                ' GetLateFeeAmt_New reads offsets 0, 3 and 6, which holds only while every part
                ' has two digits.
                GetDateDiff = String.Concat(tempdiff)
                ''/// Return in Yrs Mths Days format
            Else
                Dim tempdiff() As String = New String() {years.ToString("00"), " Yrs ", months.ToString("00"), " Mths ", days.ToString("00"), " Days "}
                GetDateDiff = String.Concat(tempdiff)
            End If
        End If
    End Function


    Function GetLateFeeAmt_New(PlanNo As Integer, Premium As Integer, PaymentMode As String, FUPDate As Date, CalculationDate As Date, IntRate As Double) As String

        Dim DueDate As DateTime
        Dim YearsDiffInMonths As Double
        Dim LateFee, TotalPremiumPaidAmt, LateFeeOS As Double
        Dim paymentLY As Integer = 0
        Dim PaymentDiffInMonths As Double = 0
        Dim x, y, Dm As Integer
        Dim Dt, Dt1 As Date
        Dim YearsDiffInMonths_AdabperiodYadopt As Double = 0
        Dim abc As String = ""
        Dim PremiumCount As Integer
        Dim AnnualInt As Double, N As Double


        If (PlanNo = 174 OrElse PlanNo = 179) Then
            CalculationDate = CalculationDate.AddDays(-6)
        End If

        AnnualInt = If(PlanNo = 140 OrElse PlanNo = 172 OrElse PlanNo = 173 OrElse PlanNo = 180 OrElse PlanNo = 181 OrElse PlanNo = 187 OrElse PlanNo = 188 OrElse PlanNo = 901 OrElse PlanNo = 191 OrElse PlanNo = 193 OrElse PlanNo = 194 OrElse PlanNo = 902 OrElse PlanNo = 197, 0, IntRate)

        Dim YearsDiff As String = GetDateDiff(FUPDate, CalculationDate, False)

        ' If FUPDate is not before CalculationDate, the result is empty and the month count stays
        ' 0.
        If Not String.IsNullOrEmpty(YearsDiff) Then
            x = Convert.ToInt32(YearsDiff.Substring(0, 2))
            y = Convert.ToInt32(YearsDiff.Substring(3, 2))
            Dm = Convert.ToInt32(YearsDiff.Substring(6, 2))
        End If
        ''Get the effective month as on fup
        YearsDiffInMonths = ((x * 12) + y) + If(Dm > 14, 1, 0)

        ' This applies to every plan, including those given zero interest above.
        If (YearsDiffInMonths > 60) Then
            ''Changed on 05-08-2016 since rate of interest is 12%  payable half yearly
            AnnualInt = 12
        End If

        paymentLY = 0

        LateFee = 0
        TotalPremiumPaidAmt = 0
        Dt = FUPDate
        Dt1 = CalculationDate
        If PaymentMode = "YLY" Then
            paymentLY = 12
        ElseIf PaymentMode = "HLY" Then
            paymentLY = 6
        ElseIf PaymentMode = "QLY" Then
            paymentLY = 3
        Else
            paymentLY = 1
        End If

        ' True in the grace case: not past 30 days (15 for "MLY"), not plan 153, 164 or 177, and
        ' not plan 190 past 15 days. That case yields one premium, no fee and the grace end as due
        ' date. The three listed plans always take the Else branch.
        If Not ((PaymentMode <> "MLY" AndAlso CalculationDate > FUPDate.AddDays(30)) OrElse (PaymentMode = "MLY" AndAlso (CalculationDate > FUPDate.AddDays(15))) OrElse (PlanNo = 153 OrElse PlanNo = 164 OrElse PlanNo = 177) OrElse (PlanNo = 190 AndAlso (CalculationDate > FUPDate.AddDays(15)))) Then
            PremiumCount = 1
            LateFee = 0

            If PaymentMode <> "MLY" Then

                DueDate = FUPDate.AddDays(30)
                abc = DueDate.ToString()
            ElseIf PaymentMode = "MLY" Then

                DueDate = FUPDate.AddDays(15)
                abc = DueDate.ToString()
            End If

        Else
            ' Handles each installment date from FUPDate up to the calculation date. Each one is
            ' counted, its own overdue months are found with the 14-day round-up, and interest is
            ' compounded on it.
            Do While Dt < Dt1
                PremiumCount = PremiumCount + 1
                YearsDiff = GetDateDiff(Dt, Dt1, False)
                x = Convert.ToInt32(YearsDiff.Substring(0, 2))
                y = Convert.ToInt32(YearsDiff.Substring(3, 2))
                Dm = Convert.ToInt32(YearsDiff.Substring(6, 2))
                YearsDiffInMonths_AdabperiodYadopt = ((x * 12) + y) + If(Dm > 14, 1, 0)

                LateFeeOS = Premium
                ' Splits the months into six-month slices, with the remainder in the last: 7
                ' months gives 6 and 1, and 0 months runs no slice. Each slice adds
                ' round(round(amount × rate × N/12)/100) to the running amount, so later slices
                ' earn interest on earlier interest.
                For z As Double = 0 To Convert.ToInt32(Math.Floor((YearsDiffInMonths_AdabperiodYadopt - 1) / 6))

                    N = If((((z + 1) * 6) > YearsDiffInMonths_AdabperiodYadopt), YearsDiffInMonths_AdabperiodYadopt - (z * 6), 6)

                    N /= 12
                    LateFeeOS += Math.Round(Math.Round(LateFeeOS * AnnualInt * N) / 100)

                Next

                TotalPremiumPaidAmt += LateFeeOS
                Dt = (Dt.AddMonths(paymentLY))
            Loop
            ' Steps back to the last installment counted, then moves a day at a time from the
            ' calculation date until the rounded month count grows. The day before that is the due
            ' date; its text in abc follows the current culture.
            PaymentDiffInMonths = YearsDiffInMonths_AdabperiodYadopt
            ' Payment Due date would be the last payment received + due date
            Dt = Dt.AddMonths(-paymentLY)
            ' Calculation date as on today
            Dt1 = CalculationDate
            Do While YearsDiffInMonths_AdabperiodYadopt <= PaymentDiffInMonths
                Dt1 = Dt1.AddDays(1)
                YearsDiff = GetDateDiff(Dt, Dt1, False)
                x = Convert.ToInt32(YearsDiff.Substring(0, 2))
                y = Convert.ToInt32(YearsDiff.Substring(3, 2))
                Dm = Convert.ToInt32(YearsDiff.Substring(6, 2))
                YearsDiffInMonths_AdabperiodYadopt = ((x * 12) + y) + If(Dm > 14, 1, 0)
            Loop
            DueDate = Dt1.AddDays(-1)
            abc = DueDate.ToString()
            LateFee = Math.Round(TotalPremiumPaidAmt - (Premium * PremiumCount), 0)

        End If

        ' Returns count, late fee and total (both to two decimals) and the due date text,
        ' separated by commas.
        Return PremiumCount & "," & LateFee.ToString("0.00") & "," & Math.Round(TotalPremiumPaidAmt).ToString("0.00") & "," & abc

    End Function


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Worked case: 12 months and one installment at 9.5%. The slices add 238 (237.5 rounds to
        ' even) and then 249, so the box shows "1,487.00,5487.00," followed by the 26 December
        ' 2015 due date.
        MsgBox(GetLateFeeAmt_New(14, 5000, "YLY", "12/12/2014", "12/12/2015", 9.5))
    End Sub
End Class
