' Builds a year-by-year schedule in grid DVG1 and prices it as a plan. btnFillCashFlowSheet_Click
' clears two cash-flow tables, checks the inputs and fills column 0 with ages and column 1 with
' inflation-adjusted yearly cash amounts. btnCalSA_Click reads that grid and finds a sum assured
' for each row. It caps the accident and term-rider sums across rows and writes premiums by
' payment mode into columns 2 to 10. It then passes every row with cash required to BuildCashFlow,
' saves and shows the presentation. State is shared through form fields such as Accsa, TotalAccSA,
' TRSA, TotalTRsa and the premium fields, and through Module3.q fields FAB, BonusRate and TPR,
' which calFAB14, calBonus and CalPremium set.
Imports System.Data.OleDb

Partial Public Class GS06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs two sizing passes over the grid. The first pass prices each row and adds up the yearly
    ''' premiums still to be paid from that row onward. Those totals are added to the cash required,
    ''' and the second pass resizes each row against the larger amount before the cash-flow rows are
    ''' built.
    ''' </summary>
    Private Sub btnCalSA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalSA.Click
        btnCalSA.Enabled = False
        btnFillCashFlowSheet.Enabled = False
        Dim errorFound As Boolean
        Dim cashFlowRow As Integer = 0
        errorFound = False
        Dim rowIndex As Integer
        Dim maturityAmount As Double
        Dim adjustFlag As Boolean
        Dim fromAge, term As Integer
        Dim amountRequired, sumAssured, increment, basicSA As Double
        Dim conn As OleDbConnection
        Dim strSql As String
        Dim rowNumber As Integer
        Dim msg As Object
        Dim rowAccSA, rowTRSA, rowPremium, rowBonus, rowCashReqd As Double
        Dim proposerAge, policyTerm As Integer
        Dim rowSumAssured As Double
        Dim rowCounter As Integer
        Dim planName As String
        Dim accPremium1, trPremium1, trBalance1, accPremium2, trPremium2, trBalance2, rowLoanValue As Double

        ' The tax slab must be non-empty and numeric before anything is changed; its value goes
        ' into Module3.q.TaxSavingsRate.
        If ComboTaxRate.Text = "" Then
            MsgBox("Please enter the applicable income tax slab", MsgBoxStyle.Information, Module3.q.strCompany)
        Else
            If IsNumeric(ComboTaxRate.Text) Then
                Module3.q.TaxSavingsRate = Val(ComboTaxRate.Text)
                ' Deletes every row of plansofferedtablewithtermrider before recalculating, on a
                ' connection opened and disposed for this one statement.
                strSql = "delete from plansofferedtablewithtermrider"
                conn = New OleDbConnection(Module3.q.strConnXLDB)
                If conn.State = ConnectionState.Closed Then conn.Open()
                Dim cmd As New OleDbCommand(strSql, conn)
                cmd.ExecuteNonQuery()
                conn.Close()
                conn.Dispose()
                conn = Nothing
                ' The running accident and rider totals start at zero, so the 5,000,000 and
                ' 2,500,000 caps below apply within a single run.
                Accsa = 0
                TotalAccSA = 0
                TRSA = 0
                TotalTRsa = 0
                lblModify.Visible = False
                adjustFlag = False
                rowIndex = 0
                fromAge = CInt(Math.Round(Val(txtFromAge.Text)))
                term = 0
                amountRequired = 0
                sumAssured = 0
                increment = 5000
                maturityAmount = 0
                basicSA = 0

                ' Checks the rows in order and stops at the first amount greater than 0 and below
                ' 100000. Zero, blank (Val gives 0) and 100000 or more pass. For example, 80000 in
                ' the third row reports row number 3. With no error, rowIndex ends equal to
                ' RowCount.
                Do While rowIndex < DVG1.RowCount
                    If Not (Val(DVG1(1, rowIndex).Value) > 0 And Val(DVG1(1, rowIndex).Value) < 100000) Then
                        rowIndex = rowIndex + 1
                    Else
                        msg = "Amount Required Too Small. Amount is=" & DVG1(1, rowIndex).Value & " Row Number= "
                        rowNumber = rowIndex + 1
                        MsgBox(msg & rowNumber.ToString(), MsgBoxStyle.Information, Module3.q.strCompany)
                        errorFound = True
                    End If
                    If errorFound Then
                        Exit Do
                    End If
                Loop

                If Not errorFound Then
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = rowIndex
                    rowIndex = 0
                    Do While rowIndex < DVG1.RowCount
                        ' The term is the row's age minus the child's age, rounded; for example,
                        ' age 18 with a child aged 5 gives 13.
                        term = CInt(Math.Round(Val(DVG1(0, rowIndex).Value) - Val(txtChildAge.Text)))
                        amountRequired = Val(DVG1(1, rowIndex).Value)
                        basicSA = 0
                        maturityAmount = 0
                        increment = 0
                        ' A row with zero cash but a positive age has all its columns zeroed. A
                        ' row with amount 0 and age 0 goes through sizing instead, where the
                        ' search loop never runs and the sum assured comes out 0.
                        If Not (amountRequired = 0 And Val(DVG1(0, rowIndex).Value) > 0) Then
                            ' Steps the basic sum assured up from 45000 in 5000s until maturity
                            ' covers the amount. For example, with FAB 0, BonusRate 40 and term 10
                            ' the factor is 1.4: 70000 gives 98000, which is short of 100000,
                            ' while 75000 gives 105000, so 75000 is chosen. FAB and BonusRate are
                            ' reset to zero before each call, so a call that leaves them unchanged
                            ' does not reuse the previous step's value.
                            Do While maturityAmount < amountRequired
                                basicSA = 45000 + increment
                                Module3.q.FAB = 0
                                calFAB14(term, basicSA)
                                Module3.q.BonusRate = 0
                                calBonus(ComboPlans.Text, term)
                                maturityAmount = basicSA * (1 + Module3.q.FAB / 1000 + Module3.q.BonusRate * term / 1000)
                                increment = increment + 5000
                            Loop
                            sumAssured = basicSA
                            ' Rounds to the nearest 5000, where a remainder up to 2499 rounds down
                            ' and anything above rounds up; for example, 72600 becomes 75000.
                            ' Search results are already multiples of 5000, so they stay as they
                            ' are.
                            sumAssured = If(sumAssured Mod 5000 <= 2499, sumAssured - sumAssured Mod 5000, sumAssured - sumAssured Mod 5000 + 5000)
                            DVG1(2, rowIndex).Value = sumAssured
                            ' CalPremium leaves a rate per 1000 sum assured in Module3.q.TPR.
                            ' Yearly mode scales it by 0.97, half-yearly by 0.985 and quarterly by
                            ' 1. The rate then drops by 1 for sums from 55000 to 100000 and by 2
                            ' from 105000 up.
                            CalPremium(ComboPlans.Text, Val(txtAge.Text), term, term)
                            YlyPremium = Module3.q.TPR * 0.97
                            If sumAssured > 54999 And sumAssured < 100001 Then
                                YlyPremium = YlyPremium - 1
                            ElseIf sumAssured > 104999 Then
                                YlyPremium = YlyPremium - 2
                            End If
                            ' For example, TPR 50 and a sum of 75000 give 48.5 - 1 = 47.5, times
                            ' 75, which is 3562.5; Math.Round's default to-even rounding makes
                            ' that 3562.
                            YlyPremium = Math.Round(YlyPremium * sumAssured / 1000, 0)
                            Accsa = 0
                            ' Accident cover follows the sum assured until the total across rows
                            ' reaches 5,000,000. For example, with 4,980,000 already used, a 75000
                            ' row gets 20000 and later rows get 0. Its premium is 1 per 1000.
                            If TotalAccSA >= 5000000 Then
                                Accsa = 0
                            ElseIf TotalAccSA + sumAssured > 5000000 Then
                                Accsa = 5000000 - TotalAccSA
                                TotalAccSA = TotalAccSA + Accsa
                            Else
                                Accsa = sumAssured
                                TotalAccSA = TotalAccSA + sumAssured
                            End If
                            accPremium1 = Accsa * 1 / 1000
                            TRSA = 0
                            ' In this pass, the rider is offered only for plans "14" and "90" and
                            ' only when the age is above 17 and below 51, age plus term is below
                            ' 61, and the term is at least 10. The rider sum is rounded down to a
                            ' multiple of 25000 and capped at 2,500,000 in total; for example,
                            ' with 2,440,000 used, the balance of 60000 becomes 50000.
                            If ComboPlans.Text = "14" Or ComboPlans.Text = "90" Then
                                If Val(txtAge.Text) > 17 And Val(txtAge.Text) < 51 And Val(txtAge.Text) + term < 61 And term > 9 Then
                                    If TotalTRsa >= 2500000 Then
                                        TRSA = 0
                                    ElseIf TotalTRsa + sumAssured > 2500000 Then
                                        trBalance1 = 0
                                        trBalance1 = 2500000 - TotalTRsa
                                        trBalance1 = trBalance1 - trBalance1 Mod 25000
                                        TRSA = trBalance1
                                        TotalTRsa = TotalTRsa + trBalance1
                                    Else
                                        TRSA = sumAssured
                                        TRSA = TRSA - TRSA Mod 25000
                                        TotalTRsa = TotalTRsa + TRSA
                                    End If
                                End If
                            End If
                            trPremium1 = 0
                            ' The same eligibility test zeroes TRSA when it fails. When it passes,
                            ' TermRiderAmt sets TRrate and the rider premium is charged per 1000
                            ' of TRSA.
                            If Not (Val(txtAge.Text) > 17 And Val(txtAge.Text) < 51 And Val(txtAge.Text) + term < 61 And term > 9) Then
                                TRSA = 0
                                trPremium1 = 0
                            Else
                                TermRiderAmt(Val(txtAge.Text), term)
                                trPremium1 = TRSA * TRrate / 1000
                            End If
                            ' The yearly total adds the accident and rider premiums to the rounded
                            ' base premium; column 6 holds this value, which later feeds the
                            ' premium totals and the cash flow.
                            YlyPremium = Math.Round(YlyPremium + accPremium1 + trPremium1, 0)
                            DVG1(3, rowIndex).Value = Accsa
                            DVG1(4, rowIndex).Value = TRSA
                            DVG1(6, rowIndex).Value = YlyPremium
                            ' The half-yearly instalment is the 0.985-scaled annual amount plus
                            ' the extras, halved. The quarterly one is the unscaled amount plus
                            ' the extras, divided by 4. The monthly one is the quarterly one
                            ' divided by 3, so a quarterly 900 gives 300.
                            HlyPremium = Module3.q.TPR * 0.985
                            If sumAssured > 54999 And sumAssured < 100001 Then
                                HlyPremium = HlyPremium - 1
                            ElseIf sumAssured > 104999 Then
                                HlyPremium = HlyPremium - 2
                            End If
                            HlyPremium = Math.Round(HlyPremium * sumAssured / 1000, 0)
                            HlyPremium = Math.Round((HlyPremium + accPremium1 + trPremium1) / 2, 0)
                            QlyPremium = Module3.q.TPR * 1
                            If sumAssured > 54999 And sumAssured < 100001 Then
                                QlyPremium = QlyPremium - 1
                            ElseIf sumAssured > 104999 Then
                                QlyPremium = QlyPremium - 2
                            End If
                            QlyPremium = Math.Round(QlyPremium * sumAssured / 1000, 0)
                            QlyPremium = Math.Round((QlyPremium + accPremium1 + trPremium1) / 4, 0)
                            MlyPremium = Math.Round(QlyPremium / 3, 0)
                            DVG1(7, rowIndex).Value = HlyPremium
                            DVG1(8, rowIndex).Value = QlyPremium
                            DVG1(9, rowIndex).Value = MlyPremium
                            DVG1(10, rowIndex).Value = term
                        Else
                            DVG1(1, rowIndex).Value = 0
                            DVG1(2, rowIndex).Value = 0
                            DVG1(3, rowIndex).Value = 0
                            DVG1(4, rowIndex).Value = 0
                            DVG1(5, rowIndex).Value = 0
                            DVG1(6, rowIndex).Value = 0
                            DVG1(7, rowIndex).Value = 0
                            DVG1(8, rowIndex).Value = 0
                            DVG1(9, rowIndex).Value = 0
                            DVG1(10, rowIndex).Value = 0
                        End If
                        amountRequired = 0
                        rowIndex = rowIndex + 1
                        ProgressBar1.Value = rowIndex
                    Loop

                    ' rowIndex equals RowCount after the loop, so this checks only the last row
                    ' and zeroes it when its age is 0.
                    If rowIndex = DVG1.RowCount Then
                        If DVG1(0, rowIndex - 1).Value = 0 Then
                            DVG1(1, rowIndex - 1).Value = 0
                            DVG1(2, rowIndex - 1).Value = 0
                            DVG1(3, rowIndex - 1).Value = 0
                            DVG1(4, rowIndex - 1).Value = 0
                            DVG1(5, rowIndex - 1).Value = 0
                            DVG1(6, rowIndex - 1).Value = 0
                            DVG1(7, rowIndex - 1).Value = 0
                            DVG1(8, rowIndex - 1).Value = 0
                            DVG1(9, rowIndex - 1).Value = 0
                            DVG1(10, rowIndex - 1).Value = 0
                        End If
                    End If

                    ' Copies each yearly premium into column 5 as the starting point for the
                    ' totals below.
                    rowCounter = 0
                    Do While rowCounter <= DVG1.RowCount - 1
                        DVG1(5, rowCounter).Value = DVG1(6, rowCounter).Value
                        rowCounter = rowCounter + 1
                    Loop

                    ' Walks upward so that each row's column 5 becomes its own premium plus those
                    ' of all later rows; for example, premiums 100, 200 and 300 become 600, 500
                    ' and 300.
                    rowCounter = DVG1.RowCount - 1
                    Do While rowCounter <= DVG1.RowCount - 1 And rowCounter > 0
                        DVG1(5, rowCounter - 1).Value = DVG1(5, rowCounter - 1).Value + DVG1(5, rowCounter).Value
                        rowCounter = rowCounter - 1
                    Loop

                    ' Adds those premium totals to the cash required, but only on rows that had a
                    ' positive amount; zeroed rows stay at zero.
                    rowCounter = DVG1.RowCount - 1
                    Do While rowCounter >= 0
                        If DVG1(1, rowCounter).Value > 0 Then DVG1(1, rowCounter).Value = DVG1(1, rowCounter).Value + DVG1(5, rowCounter).Value
                        rowCounter = rowCounter - 1
                    Loop

                    ' The caps restart for the second pass. This pass repeats the sizing on the
                    ' enlarged amounts but does not rewrite column 5, which keeps the totals from
                    ' the first pass except on rows it zeroes.
                    ProgressBar1.Maximum = DVG1.RowCount
                    Accsa = 0
                    TotalAccSA = 0
                    TRSA = 0
                    TotalTRsa = 0
                    rowIndex = 0
                    ProgressBar1.Value = 1
                    Do While rowIndex < DVG1.RowCount
                        term = CInt(Math.Round(Val(DVG1(0, rowIndex).Value) - Val(txtChildAge.Text)))
                        amountRequired = Val(DVG1(1, rowIndex).Value)
                        basicSA = 0
                        maturityAmount = 0
                        increment = 0
                        If Not (amountRequired = 0 And Val(DVG1(0, rowIndex).Value) > 0) Then
                            Do While maturityAmount < amountRequired
                                basicSA = 45000 + increment
                                Module3.q.FAB = 0
                                calFAB14(term, basicSA)
                                Module3.q.BonusRate = 0
                                calBonus(ComboPlans.Text, term)
                                maturityAmount = basicSA * (1 + Module3.q.FAB / 1000 + Module3.q.BonusRate * term / 1000)
                                increment = increment + 5000
                            Loop
                            sumAssured = basicSA
                            sumAssured = If(sumAssured Mod 5000 <= 2499, sumAssured - sumAssured Mod 5000, sumAssured - sumAssured Mod 5000 + 5000)
                            DVG1(2, rowIndex).Value = sumAssured
                            CalPremium(ComboPlans.Text, Val(txtAge.Text), term, term)
                            YlyPremium = Module3.q.TPR * 0.97
                            If sumAssured > 54999 And sumAssured < 100001 Then
                                YlyPremium = YlyPremium - 1
                            ElseIf sumAssured > 104999 Then
                                YlyPremium = YlyPremium - 2
                            End If
                            YlyPremium = Math.Round(YlyPremium * sumAssured / 1000, 0)
                            Accsa = 0
                            If TotalAccSA >= 5000000 Then
                                Accsa = 0
                            ElseIf TotalAccSA + sumAssured > 5000000 Then
                                Accsa = 5000000 - TotalAccSA
                                TotalAccSA = TotalAccSA + Accsa
                            Else
                                Accsa = sumAssured
                                TotalAccSA = TotalAccSA + sumAssured
                            End If
                            accPremium2 = Accsa * 1 / 1000
                            TRSA = 0
                            ' Unlike the first pass, the rider here applies only to plan "90", and
                            ' only when the rounded rider sum is at least 100000; otherwise TRSA
                            ' stays 0 and the total is not raised.
                            If ComboPlans.Text = "90" Then
                                If Val(txtAge.Text) > 17 And Val(txtAge.Text) < 51 And Val(txtAge.Text) + term < 61 And term > 9 Then
                                    If TotalTRsa >= 2500000 Then
                                        TRSA = 0
                                    ElseIf TotalTRsa + sumAssured > 2500000 Then
                                        trBalance2 = 0
                                        trBalance2 = 2500000 - TotalTRsa
                                        trBalance2 = trBalance2 - trBalance2 Mod 25000
                                        ' With 2,380,000 already used, the balance of 120000 is
                                        ' assigned; a balance of 75000 would be skipped and leave
                                        ' the rider at 0.
                                        If trBalance2 > 99999 Then
                                            TRSA = trBalance2
                                            TotalTRsa = TotalTRsa + trBalance2
                                        End If
                                    Else
                                        If sumAssured > 99999 Then
                                            TRSA = sumAssured
                                            TRSA = TRSA - TRSA Mod 25000
                                            TotalTRsa = TotalTRsa + TRSA
                                        End If
                                    End If
                                End If
                            End If
                            trPremium2 = 0
                            If Not (Val(txtAge.Text) > 17 And Val(txtAge.Text) < 51 And Val(txtAge.Text) + term < 61 And term > 9) Then
                                TRSA = 0
                                trPremium2 = 0
                            Else
                                TermRiderAmt(Val(txtAge.Text), term)
                                trPremium2 = TRSA * TRrate / 1000
                            End If
                            YlyPremium = Math.Round(YlyPremium + accPremium2 + trPremium2, 0)
                            DVG1(3, rowIndex).Value = Accsa
                            DVG1(4, rowIndex).Value = TRSA
                            DVG1(6, rowIndex).Value = YlyPremium
                            HlyPremium = Module3.q.TPR * 0.985
                            If sumAssured > 54999 And sumAssured < 100001 Then
                                HlyPremium = HlyPremium - 1
                            ElseIf sumAssured > 104999 Then
                                HlyPremium = HlyPremium - 2
                            End If
                            HlyPremium = Math.Round(HlyPremium * sumAssured / 1000, 0)
                            HlyPremium = Math.Round((HlyPremium + accPremium2 + trPremium2) / 2, 0)
                            QlyPremium = Module3.q.TPR * 1
                            If sumAssured > 54999 And sumAssured < 100001 Then
                                QlyPremium = QlyPremium - 1
                            ElseIf sumAssured > 104999 Then
                                QlyPremium = QlyPremium - 2
                            End If
                            QlyPremium = Math.Round(QlyPremium * sumAssured / 1000, 0)
                            QlyPremium = Math.Round((QlyPremium + accPremium2 + trPremium2) / 4, 0)
                            MlyPremium = Math.Round(QlyPremium / 3, 0)
                            DVG1(7, rowIndex).Value = HlyPremium
                            DVG1(8, rowIndex).Value = QlyPremium
                            DVG1(9, rowIndex).Value = MlyPremium
                            DVG1(10, rowIndex).Value = term
                        Else
                            DVG1(1, rowIndex).Value = 0
                            DVG1(2, rowIndex).Value = 0
                            DVG1(3, rowIndex).Value = 0
                            DVG1(4, rowIndex).Value = 0
                            DVG1(5, rowIndex).Value = 0
                            DVG1(6, rowIndex).Value = 0
                            DVG1(7, rowIndex).Value = 0
                            DVG1(8, rowIndex).Value = 0
                            DVG1(9, rowIndex).Value = 0
                            DVG1(10, rowIndex).Value = 0
                        End If
                        amountRequired = 0
                        rowIndex = rowIndex + 1
                        ProgressBar1.Value = rowIndex
                    Loop

                    ' Builds the cash-flow records from the second-pass values. Each row takes its
                    ' term, yearly premium, accident and rider sums, sum assured and enlarged cash
                    ' required.
                    ProgressBar1.Value = 0
                    planName = ""
                    policyTerm = 0
                    rowSumAssured = 0
                    rowAccSA = 0
                    rowTRSA = 0
                    rowPremium = 0
                    rowBonus = 0
                    rowCashReqd = 0
                    proposerAge = CInt(Math.Round(Val(txtAge.Text)))
                    ProgressBar1.Maximum = rowIndex
                    Do While cashFlowRow < rowIndex
                        planName = ComboPlans.Text
                        policyTerm = CInt(Math.Round(Val(DVG1(0, cashFlowRow).Value) - Val(txtChildAge.Text)))
                        rowPremium = Val(DVG1(6, cashFlowRow).Value)
                        rowAccSA = Val(DVG1(3, cashFlowRow).Value)
                        rowTRSA = Val(DVG1(4, cashFlowRow).Value)
                        rowSumAssured = Val(DVG1(2, cashFlowRow).Value)
                        rowBonus = 0
                        rowCashReqd = Val(DVG1(1, cashFlowRow).Value)
                        ' calBonus is called for each row, but rowBonus stays 0 when it is passed
                        ' on.
                        calBonus(planName, policyTerm)
                        ' Loanvalue is forced to 0 only when the grid has fewer than 3 rows;
                        ' otherwise the current field value is passed through.
                        If rowIndex < 3 Then Loanvalue = 0
                        rowLoanValue = Loanvalue
                        bcfwriteswitch = True
                        ' bcfwriteswitch is set just before BuildCashFlow, which is called only
                        ' for rows whose cash required is above 0.
                        If Val(DVG1(1, cashFlowRow).Value) > 0 Then BuildCashFlow(txttitle.Text, txtName.Text, txtDOB.Text, proposerAge, planName, policyTerm, rowSumAssured, rowAccSA, rowPremium, rowBonus, rowCashReqd, rowTRSA, rowLoanValue)
                        cashFlowRow = cashFlowRow + 1
                        ProgressBar1.Value = cashFlowRow
                    Loop
                    If adjustFlag Then MsgBox("Adjust SA where it is less than 50000", MsgBoxStyle.Information, Module3.q.strCompany)
                    System.Threading.Thread.Sleep(1000)
                    ' Saving and the presentation happen only after every row has been handed to
                    ' BuildCashFlow, with a one-second pause before each step.
                    SaveInPlansOfferedTable()
                    System.Threading.Thread.Sleep(1000)
                    btnShowPresentatio()
                End If
            Else
                ' A non-numeric slab leaves the grid and tables untouched and returns focus to the
                ' slab box.
                MsgBox("invalid tax slab", MsgBoxStyle.Information, Module3.q.strCompany)
                ComboTaxRate.Focus()
            End If
        End If
        errorFound = False
    End Sub

    ''' <summary>
    ''' Clears GScashflowtablesummary and GScashflowtable before any validation, so the tables are
    ''' emptied even when a check below fails. It then rebuilds the grid with one row per age from
    ''' the start age to the end age.
    ''' </summary>
    Private Sub btnFillCashFlowSheet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillCashFlowSheet.Click
        Dim conn1, conn2 As OleDbConnection
        Dim strSql1 As String = "delete from GScashflowtablesummary "
        conn1 = New OleDbConnection(Module3.q.strConnXLDB)
        Dim strSql2 As String
        Dim rowIndex, age As Integer
        If conn1.State = ConnectionState.Closed Then conn1.Open()
        Dim cmd1 As New OleDbCommand(strSql1, conn1)
        cmd1.ExecuteNonQuery()
        conn1.Close()
        conn2 = New OleDbConnection(Module3.q.strConnXLDB)
        strSql2 = "delete from GScashflowtable "
        If conn2.State = ConnectionState.Closed Then conn2.Open()
        Dim cmd2 As New OleDbCommand(strSql2, conn2)
        cmd2.ExecuteNonQuery()
        conn2.Close()
        ' The checks run in order (plan, yearly cash, child name, numeric child age, end age not
        ' below start age, inflation rate), and the first failure shows a message and stops.
        If ComboPlans.Text = "" Then
            MsgBox("Please select a plan", MsgBoxStyle.Information, Module3.q.strCompany)
            ComboPlans.Focus()
        Else
            If txtYlyCashReqd.Text = "" Then
                MsgBox("Please enter Yearly Cash Required", MsgBoxStyle.Information, Module3.q.strCompany)
                txtYlyCashReqd.Focus()
            Else
                If txtChildName.Text = "" Then
                    MsgBox("Child's Name Blank", MsgBoxStyle.Information, Module3.q.strCompany)
                    txtChildName.Focus()
                Else
                    If Not IsNumeric(txtChildAge.Text) Then
                        MsgBox("Child's Age Blank/invalid", MsgBoxStyle.Information, Module3.q.strCompany)
                        txtChildAge.Focus()
                    Else
                        If Val(txtToAge.Text) - Val(txtFromAge.Text) >= 0 Then
                            ' A blank inflation rate is treated as zero, so every year's amount
                            ' equals the first year's amount, rounded down to 5000.
                            If txtInflationRate.Text = "" Then txtInflationRate.Text = "0"
                            If IsNumeric(txtInflationRate.Text) Then
                                Module3.q.Child_Age = txtChildAge.Text
                                ' One row per age, both ends included; for example, ages 18 to 21
                                ' give 4 rows.
                                DVG1.RowCount = CInt(Math.Round(Val(txtToAge.Text) - Val(txtFromAge.Text) + 1))
                                rowIndex = 0
                                ' Blanks all 11 columns so that nothing from a previous
                                ' calculation is left in the new grid.
                                Do While rowIndex < DVG1.RowCount
                                    DVG1(0, rowIndex).Value = ""
                                    DVG1(1, rowIndex).Value = ""
                                    DVG1(2, rowIndex).Value = ""
                                    DVG1(3, rowIndex).Value = ""
                                    DVG1(4, rowIndex).Value = ""
                                    DVG1(5, rowIndex).Value = ""
                                    DVG1(6, rowIndex).Value = ""
                                    DVG1(7, rowIndex).Value = ""
                                    DVG1(8, rowIndex).Value = ""
                                    DVG1(9, rowIndex).Value = ""
                                    DVG1(10, rowIndex).Value = ""
                                    rowIndex = rowIndex + 1
                                Loop
                                age = CInt(Math.Round(Val(txtFromAge.Text)))
                                rowIndex = 0
                                ' Row 0 takes the yearly cash exactly as entered. Each later row
                                ' compounds it by the inflation rate for rowIndex years, rounds
                                ' it, then cuts it down to a multiple of 5000. For example, 100000
                                ' at 10% gives 110000, then 121000 cut to 120000, then 133100 cut
                                ' to 130000.
                                Do While age <= Val(txtToAge.Text)
                                    DVG1(0, rowIndex).Value = age
                                    If Not (rowIndex = 0) Then
                                        DVG1(1, rowIndex).Value = Math.Round(Val(txtYlyCashReqd.Text) * (1 + Val(CDbl(txtInflationRate.Text) / 100)) ^ rowIndex, 0)
                                        DVG1(1, rowIndex).Value = Val(DVG1(1, rowIndex).Value) - Val(DVG1(1, rowIndex).Value) Mod 5000
                                    Else
                                        DVG1(1, rowIndex).Value = Val(txtYlyCashReqd.Text)
                                    End If
                                    age = age + 1
                                    rowIndex = rowIndex + 1
                                Loop
                                ' Shows the label inviting edits and moves focus to the calculate
                                ' button; btnCalSA_Click hides the label again.
                                lblModify.Visible = True
                                btnCalSA.Focus()
                            Else
                                MsgBox("Inflation rate is incorrect/invalid", MsgBoxStyle.Information, Module3.q.strCompany)
                            End If
                        Else
                            MsgBox("To Date Cant Be Lesser Than From Date", MsgBoxStyle.Information, Module3.q.strCompany)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
