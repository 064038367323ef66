Imports gbl = Perfect_Agent_Plus.Module3.q
Public Class frmEMIschedule
    Dim txtLoanDateDD As String = ""
    Dim txtLoanDateMM As String = ""
    Dim txtLoanDateYYYY As String = ""

    Private Sub cmdFillGrid_Click(sender As System.Object, e As System.EventArgs) Handles cmdFillGrid.Click
        Dim duration As Integer = 0
        Dim i As Integer = 0
        Dim emidate As String = ""
        Dim objmaster As String = ""
        Dim v() As String
        Dim LoanDateDD As String = ""
        Dim LoanDateYYYY As String = ""

        dgvemi.Rows.Clear()

        Dim interestrate As Double
        Dim yy As Integer = 0

        ' Assumes the picker text has a two-digit day at 1-2, a two-digit month at 4-5 and a
        ' four-digit year at 7-10. Any other layout shifts these slices.
        txtLoanDateDD = Mid(LoanDate.Text, 1, 2)
        txtLoanDateMM = Mid(LoanDate.Text, 4, 2)
        txtLoanDateYYYY = Mid(LoanDate.Text, 7, 4)


        If dgvemi.RowCount > 1 Then
            dgvemi.Rows.Clear()
        End If

        gbl.LoanDateMM = Val(txtLoanDateMM)
        ' The value must match one of these four strings exactly after trimming. Any other value
        ' leaves duration and yy at 0, so no rows are inserted.
        If Trim(gbl.jpsRP) = "Yearly" Then
            duration = gbl.jpsRT
            yy = 1
        ElseIf Trim(gbl.jpsRP) = "Half Yearly" Then
            duration = gbl.jpsRT * 2
            yy = 2
        ElseIf Trim(gbl.jpsRP) = "Quarterly" Then
            duration = gbl.jpsRT * 4
            yy = 4
        ElseIf Trim(gbl.jpsRP) = "Monthly" Then
            duration = gbl.jpsRT * 12
            yy = 12
        End If

        'For the Loan Repayment Table insert row
        For i = 0 To duration - 1
            ' One row per instalment: gbl.jpsRT times yy, e.g. 5 with Monthly gives 60 rows.
            dgvemi.Rows.Insert(i, New Object() {Nothing})
        Next

        ' set the 'EMI INSTALLMENT' Column on the Payment Data Grid
        For i = 0 To dgvemi.RowCount - 1
            dgvemi.Item(2, i).Value = CStr(Math.Round(gbl.jpsRinst, 0))
        Next


        'This insert loop is used to insert the dates of the Installments into the 
        ' 'Loan Repayment Table
        Dim rust As Integer = 0
        Dim rusty As Integer = 0
        Dim rustix As Integer = 0
        Dim rustiy As Integer = 0


        ' Months between instalments is 12 divided by yy, e.g. Quarterly gives 3.
        If yy = 1 Then
            rustix = 12
        ElseIf yy = 2 Then
            rustix = 6
        ElseIf yy = 4 Then
            rustix = 3
        ElseIf yy = 12 Then
            rustix = 1
        End If

        'yy is the variable containing the loan repayment periodicity
        ' rustix conversion of yy to number of months between Installments
        'rusty is the counter for the loop that inserts the dates 

        rust = 0
        rusty = 0
        rustiy = 0

        LoanDateDD = txtLoanDateDD
        LoanDateYYYY = txtLoanDateYYYY
        ' Starts at the loan month, so the first instalment falls one period after the loan date.
        emidate = Val(txtLoanDateMM)
        Do While rusty < Val(CStr(gbl.jpsRT))
            rusty = rusty + 1
            ' Enters at the d2 test, so d1 to d2 runs yy times per year. rust holds the rows
            ' already written, so the row index is rust + rustiy - 1, e.g. Quarterly, year 2,
            ' third instalment writes row 6 as EMI No. 7.
            GoTo d2

d1:
            rustiy = rustiy + 1
            ' emidate is a String, but + with an Integer adds numerically. A month of 11 plus 3
            ' gives 14, which wraps to 2 of the next year.
            emidate = emidate + rustix
            If (Val(emidate) > 12) Then
                emidate = Val(emidate) - 12
                LoanDateYYYY = Val(LoanDateYYYY) + 1
            End If

            ' Pads a one-digit month to two digits, e.g. 3 becomes 03.
            If Len(Trim(emidate)) >= 2 Then
                v = {Trim(LoanDateDD), "/", Trim(emidate), "/", Trim(LoanDateYYYY)}
                objmaster = String.Concat(v)
            Else
                v = {Trim(LoanDateDD), "/0", Trim(emidate), "/", Trim(LoanDateYYYY)}
                objmaster = String.Concat(v)
            End If

            dgvemi.Item(0, rustiy + rust - 1).Value = rustiy + rust
            dgvemi.Item(1, rustiy + rust - 1).Value = objmaster

d2:
            If rustiy < yy Then
                GoTo d1
            End If

            rust = rust + rustiy
            rustiy = 0
        Loop

        'Principal Portion of Payment PV formula
        '(one-1/(1+interest)^years)/interest
        ' The PV will correspond to the remaining mortage amount.
        ' set the 'PRESENT VALUE' Column on the Payment Data Grid

        Dim rustiz As Integer = 0
        Dim rustx As Integer = 0


        rustiz = 0
        rustx = 0
        rusty = 0

        ' Total instalment count. It is decremented before each balance, so it holds the
        ' instalments still unpaid after the current one.
        rustix = Val(CStr(gbl.jpsRT)) * yy

        ' Rate per period, e.g. 12 with yy = 12 gives 0.01.
        interestrate = gbl.jpsi / (100 * yy)

        ' rustix = number of months. to determine the present value

        Do While rustx < Val(CStr(gbl.jpsRT))
            rustx = rustx + 1
            GoTo d4

d5:
            rusty = rusty + 1

            rustix = rustix - 1

            ' rusty = yy Counter for months
            ' rustix = counter for number of months to subtract from

            ' Formula PV = (1/(1+r)^z
            ' Where r = interest rate. z = number of months.
            Dim temp As Double = (Math.Pow((1 + interestrate), rustix))
            Dim temp1 As Double = 1 / temp
            ' in excel ((1-(1/(1+C82)^$C$83))/($C$82)
            Dim temp3 As Double = (1 - temp1) / interestrate
            ' Balance is the instalment times the annuity factor (1 - (1+r)^-n)/r. On the last row
            ' n is 0, so the factor and the balance are 0.
            Dim temp4 As Double = gbl.jpsRinst * temp3

            dgvemi.Item(6, rusty + rustiz - 1).Value = Math.Round(temp4, 0)

d4:
            If rusty < yy Then
                GoTo d5
            End If

            rustiz = rustiz + rusty
            rusty = 0

        Loop

        ' The next few lines of code calculate the remaining mortgage amount, Interest Rate portion and Loan
        ' Amount repayment portion 

        Dim cnt As Integer
        cnt = dgvemi.RowCount
        i = 1


        'Col 4, Row 0 value
        dgvemi.Item(3, 0).Value = CStr(Val(txtLoanAmount.Text) - Val(dgvemi.Item(6, 0).Value))

        'Col 4 , Rows 1 and above value
        For i = 1 To cnt - 1

            ' Differences of the rounded balances. The principal portions therefore add up exactly
            ' to the loan amount minus the final balance.
            dgvemi.Item(3, i).Value = CStr(Val(dgvemi.Item(6, i - 1).Value) - Val(dgvemi.Item(6, i).Value))

        Next

        'Col 5 value
        For i = 0 To cnt - 1
            'Calculate interest repaid
            dgvemi.Item(4, i).Value = CStr(Math.Round(Val(dgvemi.Item(2, i).Value) - Val(dgvemi.Item(3, i).Value), 0))

        Next
        'Col 6 value

        For i = 0 To cnt - 1
            'Calculate total loan repaid
            dgvemi.Item(5, i).Value = Math.Round(Val(txtLoanAmount.Text) - Val(dgvemi.Item(6, i).Value), 0)

        Next

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try

            If dgvemi.RowCount > 0 Then
                Dim EMItable As DataTable = New DataTable("EMITable")
                Dim EMINo As DataColumn = New DataColumn("EMI NO", GetType(String))
                Dim InastallmentDate As DataColumn = New DataColumn("Inastallment Date", GetType(String))
                Dim EMIInstallment As DataColumn = New DataColumn("EMI Installment", GetType(String))
                Dim PrincipalPortion As DataColumn = New DataColumn("Principal Portion", GetType(String))
                Dim InterestPortion As DataColumn = New DataColumn("Interest Portion", GetType(String))
                Dim TotalLaonRepaid As DataColumn = New DataColumn("Total Laon Repaid", GetType(String))
                Dim BalanceLoan As DataColumn = New DataColumn("Balance Loan", GetType(String))

                EMItable.Columns.Add(EMINo)
                EMItable.Columns.Add(InastallmentDate)
                EMItable.Columns.Add(EMIInstallment)
                EMItable.Columns.Add(PrincipalPortion)
                EMItable.Columns.Add(InterestPortion)
                EMItable.Columns.Add(TotalLaonRepaid)
                EMItable.Columns.Add(BalanceLoan)
                Dim rowCount As Integer = dgvemi.RowCount - 1
                Dim currentrow As Integer = 0
                Dim dr As DataRow
                Do While (currentrow <= rowCount)
                    dr = EMItable.NewRow()
                    dr("EMI NO") = dgvemi.Item(0, currentrow).Value
                    dr("Inastallment Date") = dgvemi.Item(1, currentrow).Value
                    dr("EMI Installment") = dgvemi.Item(2, currentrow).Value
                    dr("Principal Portion") = dgvemi.Item(3, currentrow).Value
                    dr("Interest Portion") = dgvemi.Item(4, currentrow).Value
                    dr("Total Laon Repaid") = dgvemi.Item(5, currentrow).Value
                    dr("Balance Loan") = dgvemi.Item(6, currentrow).Value

                    EMItable.Rows.Add(dr)
                    currentrow = currentrow + 1
                Loop
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    Private Sub frmEMIschedule_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab, to the next control in tab order.
            SendKeys.Send("{TAB}")
        End If
    End Sub


    Private Sub frmEMIschedule_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
