' Clears the policy entry form and computes values for a policy when the Calculate button is
' clicked. The click handler checks that the policy number is numeric and nine characters long. It
' then checks for a master record. If one is found, it copies the plan, term, mode and dates into
' the calBLS01 form and fills the value boxes from the policy's policymaster row. Otherwise it
' hands over to CalwithoutMaster.
Imports System.Data.OleDb
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub clearfields()
        Dim cmbDay As New ComboBox, cmbMonth As New ComboBox, cmbYear As New ComboBox

        Mid(DOCdate.Text, 1, 2) = ""
        Mid(DOCdate.Text, 4, 2) = ""
        Mid(DOCdate.Text, 7, 4) = ""
        ComboMode.Text = ""
        Mid(FUPdate.Text, 4, 2) = ""
        Mid(FUPdate.Text, 7, 4) = ""

        ' Empties the plan inputs and, further down, every result box, so the next calculation
        ' starts blank.
        cmbPlanCode.Text = ""
        cmbPolTerm.Text = ""
        cmbPPT.Text = ""
        txtSA.Text = ""

        If Mid(DOCdate.Text, 4, 2).Length < 2 Then
            Mid(DOCdate.Text, 4, 2) = "0" & Mid(DOCdate.Text, 4, 2)
        End If

        If Mid(DOCdate.Text, 1, 2).Length < 2 Then
            Mid(DOCdate.Text, 1, 2) = "0" & Mid(DOCdate.Text, 1, 2)
        End If

        cmbDay.Text = Mid(TodayDate.Text, 1, 2)
        cmbDay.Text = Date.Today.Day
        cmbMonth.Text = Mid(TodayDate.Text, 4, 2)
        cmbMonth.Text = Date.Today.Month
        cmbYear.Text = Mid(TodayDate.Text, 7, 4)
        cmbYear.Text = Date.Today.Year

        txtSV.Text = ""
        txtLV.Text = ""
        txtMatValue.Text = ""
        txtVB.Text = ""
        txtPV.Text = ""
    End Sub

    Private Sub btnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCal.Click

        ' Result boxes are emptied first so that a lookup returning no row does not leave the
        ' previous policy's values on screen.
        txtSV.Text = ""
        txtLV.Text = ""
        txtVB.Text = ""
        txtMatValue.Text = ""

        If Not IsNumeric(txtPolicyNumber.Text) Then
            MsgBox("Policy number not numeric", MsgBoxStyle.Information, m.strCompany)
            txtPolicyNumber.Focus()
            Exit Sub
        End If
        ' Runs only after the numeric check, so for example "12345678" passes the first test but
        ' is rejected here for having eight characters.
        If txtPolicyNumber.Text.Length = 9 Then
        Else
            MsgBox("Policy number not valid", MsgBoxStyle.Information, m.strCompany)
            txtPolicyNumber.Focus()
            Exit Sub
        End If
        ' The status code controls stay visible when CalwithoutMaster runs, and are hidden again
        ' only when a master record exists.
        Label13.Visible = True
        CmbStatusCode.Visible = True


        If FindIfMasterExists(txtPolicyNumber.Text) Then
            Label13.Visible = False
            CmbStatusCode.Visible = False
            Dim txtDOC As TextBox
            calBLS01.ComboPolicy.Text = txtPolicyNumber.Text
            calBLS01.txtPlan.Text = cmbPlanCode.Text
            calBLS01.txtPolTerm.Text = cmbPolTerm.Text
            calBLS01.txtPPT.Text = cmbPPT.Text
            calBLS01.ComboMode.Text = ComboMode.Text

            Dim txtDate, txtMonth, txtYear, StrSql As String
            Dim objConnect As OleDb.OleDbConnection
            Dim objCommand As OleDb.OleDbCommand
            Dim objReader As OleDb.OleDbDataReader

            ' The date boxes are read positionally as dd/mm/yyyy, with the day at characters 1-2,
            ' the month at 4-5 and the year at 7-10.
            txtDate = Mid(DOCdate.Text, 1, 2)
            txtMonth = Mid(DOCdate.Text, 4, 2)

            txtYear = ""
            ' Pads a single digit, so "5" becomes "05".
            If txtDate.Length < 2 Then txtDate = "0" & txtDate
            If txtMonth.Length < 2 Then txtMonth = "0" & txtMonth

            txtDOC = calBLS01.txtDOC
            txtDOC.Text = txtDate & "/" & txtMonth & "/" & Mid(DOCdate.Text, 7, 4)

            txtMonth = Mid(FUPdate.Text, 4, 2)
            If txtMonth.Length < 2 Then txtMonth = "0" & txtMonth

            ' Only month and year are passed for the follow-up date, e.g. month "3" becomes "03/"
            ' followed by the year.
            calBLS01.txtFUP.Text = txtMonth & "/" & Mid(FUPdate.Text, 7, 4)

            ' Implicit conversion of an Integer gives no leading zero (day 7 gives "7"), which the
            ' padding below corrects to "07".
            txtDate = Date.Today.Day
            txtMonth = Date.Today.Month
            txtYear = Date.Today.Year

            If txtDate.Length < 2 Then txtDate = "0" & txtDate
            If txtMonth.Length < 2 Then txtMonth = "0" & txtMonth

            calBLS01.txttoday.Text = txtDate & "/" & txtMonth & "/" & txtYear

            '<----------Pickup surrender value--------->

            StrSql = "select * from policymaster where PMpolicyNumber=?"
            objConnect = New OleDb.OleDbConnection(m.strConnAgent)

            If objConnect.State = ConnectionState.Closed Then

                objConnect.Open()

            End If

            objCommand = New OleDb.OleDbCommand(StrSql, objConnect)
            ' OleDb matches parameters to the "?" placeholders by position, so the order matters
            ' and the name does not.
            objCommand.Parameters.AddWithValue("@PMpolicyNumber", txtPolicyNumber.Text)
            objReader = objCommand.ExecuteReader
            ' Read moves to the first row. HasRows then tells whether the query returned any row
            ' at all.
            objReader.Read()

            If objReader.HasRows = True Then

                txtVB.Text = "" & objReader("PMvastedBonus")
                txtPV.Text = "" & objReader("PMSurrenderFactor")
                txtSV.Text = "" & objReader("PMSurrenderValue")

                ' Val parses the leading number, and an empty value gives 0. Math.Round uses
                ' banker's rounding, so 1234.5 gives 1234 and 1235.5 gives 1236.
                txtSV.Text = Math.Round(Val(txtSV.Text)) + 0

                txtLV.Text = "" & objReader("PMLoanValue")
                txtMatValue.Text = "" & objReader("PMMaturityValue")

            End If

            objConnect.Close()
            objConnect.Dispose()
            objConnect = Nothing

            objCommand.Dispose()
            objCommand = Nothing

        Else
            CalwithoutMaster()
        End If

    End Sub

End Class
