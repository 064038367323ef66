' Lists every customer from customermaster in the upper grid when the form loads. Clicking a row
' copies that row's code into a text box. The button checks that code, resets the totals and the
' shared row index, then fills the lower grid with the customer's policies and shows the policy
' count and the annualised premium total. Both grids are filled through the class field DR, which
' each method's local reader named DR hides, so the row index is always reached as Me.DR.
Imports gblVariables = Perfect_Agent_Plus.Module8.u
Imports System.Data.OleDb
Imports System.Math

Public Class ShowCustomerRegister
    ''' <summary>
    ''' Row cursor for whichever grid is being filled; it must be set to 0 before each fill.
    ''' </summary>
    Dim DR As Integer
    Dim TotalPolicyCount As Integer
    Dim TotalANnualisedPremium As Double

    Private Sub ShowCustomerRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strQuery As String
        Dim DR As OleDbDataReader
        Dim sqlCmd As OleDbCommand
        Dim Conn As OleDbConnection

        Left = 100
        Top = 100


        strQuery = "select * from customermaster order by customername"
        Conn = New OleDbConnection(gblVariables.strConnAgent)
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
        End If


        sqlCmd = New OleDbCommand(strQuery, Conn)

        DR = sqlCmd.ExecuteReader
        ' Setting RowCount to 1 and then 2 drops the old rows and leaves two blank ones. Each read
        ' fills row Me.DR and adds a row, so the grid always ends with one blank row after the
        ' data.
        D1Customers.RowCount = 1
        D1Customers.RowCount = 2

        Me.DR = 0
        While DR.Read
            D1Customers(0, Me.DR).Value = DR("customercode")
            D1Customers(1, Me.DR).Value = DR("customerNameTitle")
            D1Customers(2, Me.DR).Value = DR("customerName")
            D1Customers(3, Me.DR).Value = DR("customerAdd01") & "," & DR("customerStreetCol") & "," & DR("customerCity")
            D1Customers(4, Me.DR).Value = DR("customerdob")

            Me.DR = Me.DR + 1
            D1Customers.RowCount = D1Customers.RowCount + 1
        End While

        sqlCmd.Dispose()
        sqlCmd = Nothing
        Conn.Close()
        Conn.Dispose()
        Conn = Nothing
    End Sub

    Private Sub D1Customers_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D1Customers.CellClick

        ' Val keeps only a leading number, so a cell whose code does not start with digits puts
        ' "0" in the box.
        txtSelectedCusCode.Text = Val(D1Customers(0, D1Customers.CurrentRow.Index).Value)

    End Sub
    Private Sub TransferPolicyDataToPolGrid(ByVal CustomerCode As String)
        Dim strQuery As String
        Dim DR As OleDbDataReader
        Dim sqlCmd As OleDbCommand
        Dim Conn As OleDbConnection

        strQuery = "select * from policyMaster where PMcustomercode=?"
        Conn = New OleDbConnection(gblVariables.strConnAgent)
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
        End If


        sqlCmd = New OleDbCommand(strQuery, Conn)
        ' OleDb matches ? placeholders by position, not by the parameter name, so parameters must
        ' be added in query order.
        sqlCmd.Parameters.AddWithValue("@PMcustomercode", CustomerCode)
        DR = sqlCmd.ExecuteReader


        ' The caller must already have reset Me.DR and trimmed the grid, because this method
        ' continues from the current Me.DR.
        While DR.Read
            D1Policies(0, Me.DR).Value = DR("PMPolicyNumber")
            D1Policies(1, Me.DR).Value = DR("PMcustomername")
            D1Policies(2, Me.DR).Value = DR("PMPlancode") & "-" & DR("PMPolicyTerm") & "-" & DR("PMPremiumterm")
            D1Policies(3, Me.DR).Value = DR("PMsumassured")
            D1Policies(4, Me.DR).Value = DR("PMDOCDD") & "/" & DR("PMdocMM") & "/" & DR("PMdocYYYY")

            D1Policies(5, Me.DR).Value = Mid(DR("PMmode"), 1, 1)
            D1Policies(6, Me.DR).Value = DR("PMTotalmodalpremium")
            Dim cvtMode As Integer = 0


            ' cvtMode is payments per year: Y and S give 1, H gives 2, Q gives 4 and M gives 12.
            ' For example, a monthly premium of 500 annualises to 500 × 12 = 6000.
            If Mid(DR("PMmode"), 1, 1) = "Y" Then
                cvtMode = 1
            ElseIf Mid(DR("PMMode"), 1, 1) = "H" Then
                cvtMode = 2
            ElseIf Mid(DR("PMMode"), 1, 1) = "Q" Then
                cvtMode = 4
            ElseIf Mid(DR("PMMode"), 1, 1) = "M" Then
                cvtMode = 12
            ElseIf Mid(DR("PMMode"), 1, 1) = "S" Then
                cvtMode = 1
            Else
                ' Exit While ends the whole listing at this policy, so later policies are not shown
                ' and the totals keep only what was added so far.
                MsgBox("Mode Incorrect" & DR("PMpolicyNumber"))
                DR.Close()
                Exit While
            End If
            ' Math.Round rounds midpoints to the even number by default, so 12.5 becomes 12.
            D1Policies(7, Me.DR).Value = Round(DR("PMTotalmodalpremium") * cvtMode)
            TotalPolicyCount = TotalPolicyCount + 1
            ' The running total is rounded after each policy is added, not once at the end.
            TotalANnualisedPremium = Round(TotalANnualisedPremium + DR("PMTotalmodalpremium") * cvtMode)
            D1Policies(8, Me.DR).Value = DR("PMfupMM") & "/" & DR("PMfupYYYY")
            ' Maturity year is the commencement year plus the policy term in years.
            Dim MaturityYear As Integer = Round(DR("PMdocYYYY") + DR("PMPolicyTerm"))
            D1Policies(9, Me.DR).Value = MaturityYear.ToString
            Me.DR = Me.DR + 1
            D1Policies.RowCount = D1Policies.RowCount + 1
        End While

        sqlCmd.Dispose()
        sqlCmd = Nothing
        Conn.Close()
        Conn.Dispose()
        Conn = Nothing

    End Sub

    Private Sub btnShowAllPoliciesofSelectedCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAllPoliciesofSelectedCustomer.Click

        ' The totals are cleared before validation, so a rejected click leaves both boxes empty.
        txtCountOfPolicies.Text = ""
        txtAnnualisedPremium.Text = ""
        TotalPolicyCount = 0
        TotalANnualisedPremium = 0
        If txtSelectedCusCode.Text = "" Then
            MsgBox("Please select the customer name (Policy Holder) in the upper table", MsgBoxStyle.Information)
            Exit Sub
        End If

        If IsNumeric(txtSelectedCusCode.Text) = True Then
            Me.DR = 0
            D1Policies.RowCount = 1
            D1Policies.RowCount = 2

            ' The numeric code is converted back to a string for the query parameter.
            TransferPolicyDataToPolGrid(Val(txtSelectedCusCode.Text))
            txtCountOfPolicies.Text = TotalPolicyCount.ToString
            txtAnnualisedPremium.Text = TotalANnualisedPremium.ToString
        Else
            MsgBox("Invalid Customer Code ", MsgBoxStyle.Information)
            Exit Sub
        End If
    End Sub

End Class
