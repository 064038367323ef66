' Handles the rider section of the premium-calculation form and looks up rider rates from the
' rates database. Ticking a rider box copies the base sum assured into that rider's field. It then
' caps the amount, checks entry age and term limits, and clears the total modal premium on this
' form and on POLICY_MASTER so the total has to be worked out again. The rate routines open an
' OleDb connection from strConnXLDB and read one rate into the shared fields PWBrates178 and
' CIRate. CheckDOB validates the DOB string and can only ever set validBit to True.
Imports System.Data.OleDb
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    Private Sub pmdobdd_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles pmdobdd.KeyUp

        ' For plan "102", each key release in the date-of-birth box disables the policy-term and
        ' premium-term boxes. Other plans leave them alone.
        If pmPLANCODE.Text = "102" Then
            pmpolicyterm.Enabled = False
            pmpremiumterm.Enabled = False

        End If
    End Sub

    Private Sub CalPWB178(ByVal Parentsage As Integer, ByVal Duration As Integer)

        Dim SqlstringBP As String = ""
        Dim Dur As Integer
        Dur = Duration
        ' The parent's age selects a column in five-year bands: below 26, 26–30, 31–35, and so on
        ' up to 51–55. For example, age 33 selects age3135, and the duration picks the row.
        If Parentsage < 26 Then

            SqlstringBP = "select age025 as PWBPrm from PWB_Rates_178 where duration =" & Duration

        ElseIf (Parentsage > 25 And Parentsage < 31) Then

            SqlstringBP = "select age2630 as PWBprm from PWB_Rates_178  where duration =" & Duration

        ElseIf (Parentsage > 30 And Parentsage < 36) Then

            SqlstringBP = "select age3135 as PWBprm from PWB_Rates_178 where duration =" & Duration


        ElseIf (Parentsage > 35 And Parentsage < 41) Then

            SqlstringBP = "select age3640 as PWBprm from PWB_Rates_178  where duration =" & Duration

        ElseIf (Parentsage > 40 And Parentsage < 46) Then

            SqlstringBP = "select age4145 as PWBprm from PWB_Rates_178  where duration =" & Duration


        ElseIf (Parentsage > 45 And Parentsage < 51) Then

            SqlstringBP = "select age4650 as PWBprm from PWB_Rates_178 where duration =" & Duration

        ElseIf (Parentsage > 50 And Parentsage < 56) Then

            SqlstringBP = "select age5155 as PWBprm from PWB_Rates_178 where duration =" & Duration


        End If

        Dim XLConn As OleDbConnection
        XLConn = New OleDbConnection(strConnXLDB)
        If XLConn.State = ConnectionState.Closed Then
            XLConn.Open()

        End If

        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader = Nothing
        cmd = New OleDbCommand(SqlstringBP, XLConn)
        ' The Finally block closes the reader, the command and the connection even if the read
        ' throws.
        Try
        rdr = cmd.ExecuteReader
        rdr.Read()
        ' If no row matches the duration, the rate is 0 instead of an error.
        If Not rdr.HasRows Then
            PWBrates178 = 0

        Else

            PWBrates178 = rdr.Item("PWBPRM")
        End If
        Finally
        If rdr IsNot Nothing Then rdr.Close()
        cmd.Dispose()
        cmd = Nothing
        XLConn.Close()
        XLConn.Dispose()
        XLConn = Nothing
        End Try

    End Sub

    Private Sub cbAB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAB.CheckedChanged

        If cbAB.Checked = False Then
            txtABsa.Text = ""

        Else
            txtABsa.Text = PMSumAssured.Text
            ' The accidental-benefit sum is capped at 5,000,000, so a sum assured of 6,000,000
            ' becomes 5,000,000.
            If Val(txtABsa.Text) > 5000000 Then
                txtABsa.Text = "5000000"
            End If
        End If
        ' This age test runs after both branches. An entry age below 18 or above 65 blanks the
        ' amount but leaves the box ticked.
        If Val(EntryAge.Text) < 18 Or Val(EntryAge.Text) > 65 Then
            txtABsa.Text = ""

        End If
        ' Any change to a rider clears both totals, so no stale premium stays on screen.
        txtTotalModalPremium.Text = ""
        POLICY_MASTER.txtTotalModalPremium.Text = ""

    End Sub

    Private Sub cbCIR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCIR.CheckedChanged

        If cbCIR.Checked = False Then
            txtCIRsa.Text = ""
            txtCIRprm.Text = ""
        Else
            txtCIRsa.Text = PMSumAssured.Text
            ' The rider requires a term of at least 10, an entry age of at least 18, and term plus
            ' age of at most 60. Age 30 with term 25 (total 55) passes. Age 40 with term 25 (total
            ' 65) fails, and unticking the box runs this handler again through the cleared branch.
            If Not (Val(pmpolicyterm.Text) > 9 And Val(pmpolicyterm.Text) + Val(EntryAge.Text) < 61 And Val(EntryAge.Text) > 17) Then
                txtCIRsa.Text = ""
                txtCIRprm.Text = ""
                cbCIR.Checked = False
            Else
                ' Critical-illness cover is capped at 500,000.
                If Val(txtCIRsa.Text) > 500000 Then
                    txtCIRsa.Text = "500000"
                End If
            End If

        End If
        txtTotalModalPremium.Text = ""
        POLICY_MASTER.txtTotalModalPremium.Text = ""
    End Sub


    Private Sub cbPWB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPWB.Click
        If pmPLANCODE.Text = "102" Then
            calprm102()
        End If

    End Sub

    Private Sub cbTRsa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTRsa.CheckedChanged

        If cbTRsa.Checked = False Then
            txtTRSA.Text = ""
            txtTRprm.Text = ""
        Else
            txtTRSA.Text = PMSumAssured.Text
            ' The term rider uses the same eligibility rule as critical illness, with a cap of
            ' 2,500,000.
            If Not (Val(pmpolicyterm.Text) > 9 And Val(pmpolicyterm.Text) + Val(EntryAge.Text) < 61 And Val(EntryAge.Text) > 17) Then
                txtTRSA.Text = ""
                txtTRprm.Text = ""
                cbTRsa.Checked = False
            Else
                If Val(txtTRSA.Text) > 2500000 Then
                    txtTRSA.Text = "2500000"
                End If
            End If

        End If
        txtTotalModalPremium.Text = ""
        POLICY_MASTER.txtTotalModalPremium.Text = ""
    End Sub

    Private Sub CheckDOB()

        ' DOB is read by position: day in characters 1–2, month in 4–5 and year in 7–10. The
        ' separator characters are not checked.
        If IsNumeric(Mid(DOB, 1, 2)) = False Then
            MsgBox("Incorrect Date :" & DOB, MsgBoxStyle.Information, strCompany)


        ElseIf IsNumeric(Mid(DOB, 4, 2)) = False Then
            MsgBox("Incorrect Date" & DOB, MsgBoxStyle.Information, strCompany)

        ElseIf IsNumeric(Mid(DOB, 7, 4)) = False Then
            MsgBox("Incorrect Date: " & DOB, MsgBoxStyle.Information, strCompany)

        ElseIf Not (Val(Mid(DOB, 1, 2)) > 0 And Val(Mid(DOB, 1, 2)) < 32) Then
            MsgBox("Incorrect Date", MsgBoxStyle.Information, strCompany)

        ElseIf Not (Val(Mid(DOB, 4, 2)) > 0 And Val(Mid(DOB, 4, 2)) < 13) Then
            MsgBox("Incorrect date", MsgBoxStyle.Information, strCompany)
        ElseIf Not (IsNumeric(Mid(DOB, 7, 4)) And Val(Mid(DOB, 7, 4)) < Today.Year - 18 And Val(Mid(DOB, 7, 4)) > Today.Year - 99) Then
            MsgBox("Incorrect date", MsgBoxStyle.Information, strCompany)

        Else
            ' Failing checks only show a message and never reset validBit, so the caller must
            ' clear it before calling.
            validBit = True


        End If

    End Sub 'CheckDOB

    ''' <summary>
    ''' The parameters are untyped. The rate is matched on age, term and premium term and stored in
    ''' CIRate.
    ''' </summary>
    Private Sub FindCIRiderRate(ByVal EntryAge, ByVal PolTerm, ByVal ppt)
        ' An entry age below 20 is looked up as 20.
        If EntryAge < 20 Then EntryAge = 20
        Dim SqlStringCIRate As String

        Dim XLConnCIRate As OleDbConnection
        XLConnCIRate = New OleDbConnection(strConnXLDB)

        SqlStringCIRate = "SELECT rate from CIRates where age =" & EntryAge
        SqlStringCIRate = SqlStringCIRate & "and term = " & PolTerm & " and premterm =" & ppt

        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        cmd = New OleDbCommand(SqlStringCIRate, XLConnCIRate)
        If XLConnCIRate.State = ConnectionState.Closed Then
            XLConnCIRate.Open()

        End If
        rdr = cmd.ExecuteReader
        rdr.Read()
        ' A missing combination gives a rate of 0.
        If rdr.HasRows Then
            CIRate = rdr.Item("rate")

        Else
            CIRate = 0
        End If
        cmd.Dispose()
        cmd = Nothing
        XLConnCIRate.Close()
        XLConnCIRate.Dispose()
        XLConnCIRate = Nothing
    End Sub

End Class
