' Lets the user enter policy details on the NewLSM form, check them and run a calculation, and
' find existing policies by customer name or policy number. Each search key release queries
' NewPolicyMaster through OleDb for in-force ("3") and paid-up ("2") policies and refills grid D1.
' Clicking a grid row passes the policy number in column 1 to AllDetails, which loads that policy
' into the entry controls. Changing the plan code or term clears earlier results, so values from a
' different plan are not carried over.
Imports System.Data.OleDb

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only plans 165, 805, 808 and 809 need a date of birth; a DOB picker still equal to
        ' today's date counts as not entered.
        If (cmbPlanCode.Text = "165" Or cmbPlanCode.Text = "805" Or cmbPlanCode.Text = "808" Or cmbPlanCode.Text = "809") Then
            If TodayDate.Text = DOBdate.Text Then
                MsgBox("Please Enter Date of Birth..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
                Exit Sub
            End If
        End If
        If cmbPlanCode.Text = "179" Then
            If cmbLA179.Text = "" Then
                MsgBox("Please Enter Loyalty Rate Plan 179..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
                Exit Sub
            End If
        End If
        ' An empty plan code matches none of the plan checks above, so it is first caught here;
        ' the checks run in order and the first failure stops the click.
        If cmbPlanCode.Text = "" Then
            MsgBox("Please Enter Plan Code..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
            Exit Sub
        End If
        If cmbPolTerm.Text = "" Then
            MsgBox("Please Enter Term..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
            Exit Sub
        End If
        If cmbPPT.Text = "" Then
            MsgBox("Please Enter PPT..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
            Exit Sub
        End If
        If txtSA.Text = "" Then
            MsgBox("Please Enter Sum Assured..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
            Exit Sub
        End If
        If txtModalPremium.Text = "" Then
            MsgBox("Please Enter Premium..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
            Exit Sub
        End If
        If ComboMode.Text = "" Then
            MsgBox("Please Enter Mode..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
            Exit Sub
        End If
        If CmbStatusCode.Text = "" Then
            MsgBox("Please Enter Status..", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, m.strCompany)
            Exit Sub
        End If

        ' CalwithoutMaster fills the result boxes; each is then rounded. Val reads the leading
        ' number, Math.Round rounds halves to even (2.5 gives 2), and Str puts a leading space
        ' before positive numbers, so 1234.6 shows as " 1235".
        CalwithoutMaster()
        txtVB.text = Str(Math.Round(Val(txtVB.Text)))
        txtSV.text = Str(Math.Round(Val(txtSV.Text)))
        txtPV.text = Str(Math.Round(Val(txtPV.Text)))
        txtLV.text = Str(Math.Round(Val(txtLV.Text)))
        txtMatValue.text = Str(Math.Round(Val(txtMatValue.Text)))

    End Sub

    ''' <summary>
    ''' Any edit to the plan code empties the results and the plan-dependent inputs (loyalty rate,
    ''' premium, sum assured), so they must be entered again for the new plan.
    ''' </summary>
    Private Sub cmbPlanCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlanCode.TextChanged
        txtVB.Text = ""
        txtSV.Text = ""
        txtPV.Text = ""
        txtLV.Text = ""
        txtMatValue.Text = ""
        cmbLA179.Text = ""
        txtModalPremium.Text = ""
        txtSA.Text = ""
    End Sub

    Private Sub ClearAll()
        txtVB.Text = ""
        txtSV.Text = ""
        txtPV.Text = ""
        txtLV.Text = ""
        txtMatValue.Text = ""
        cmbLA179.Text = ""
        txtModalPremium.Text = ""
        txtSA.Text = ""
    End Sub
    ''' <summary>
    ''' The chosen term is copied in as the default premium paying term, and then the results and
    ''' inputs are cleared.
    ''' </summary>
    Private Sub cmbPolterm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPolTerm.SelectedIndexChanged
        cmbPPT.Text = cmbPolTerm.Text
        ClearAll()
    End Sub

    Private Sub D1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D1.CellClick

        Dim DRN As Integer
        Dim PNo As String

        ' Column 1 of the grid holds the policy number, as both search handlers fill it.
        If D1.CurrentCell Is Nothing Then Exit Sub
        DRN = D1.CurrentCell.RowIndex
        PNo = D1.Item(1, DRN).Value

        Call AllDetails(PNo)

    End Sub
    ''' <summary>
    ''' Loads one policy by number into the entry controls. If several rows match, the last row read
    ''' wins.
    ''' </summary>
    Private Sub AllDetails(ByVal Pnumber As String)
        Dim SQLs As String
        Dim Scmd As OleDbCommand
        Dim Sconn As OleDbConnection
        Dim SDr As OleDbDataReader
        Dim Statuscode As String

        SQLs = "select * from NewPolicyMaster where PolicyNumber=?"
        Sconn = New OleDbConnection(u.strConnAgent)
        Try
        ' The connection was just created, so it is always closed here and is opened each time.
        If Sconn.State = ConnectionState.Closed Then Sconn.Open()

        Scmd = New OleDbCommand(SQLs, Sconn)
        ' OleDb binds ? placeholders by position, so the parameter name does not matter.
        Scmd.Parameters.AddWithValue("@PolicyNumber", Pnumber)
        SDr = Scmd.ExecuteReader
        Do While SDr.Read
            txtPolicyNumber.Text = Common.Null(SDr.Item("PolicyNumber"))
            txtName.Text = Common.Null(SDr.Item("CusName"))
            ' The order matters: setting the plan code fires cmbPlanCode_TextChanged, which clears
            ' sum assured and premium. Setting the term may also fire SelectedIndexChanged, which
            ' overwrites PPT and clears again. PPT, sum assured and premium are therefore assigned
            ' after these two.
            cmbPlanCode.Text = Common.Null(SDr.Item("PlanCode"))
            cmbPolTerm.Text = Common.Null(SDr.Item("Term"))
            cmbPPT.Text = Common.Null(SDr.Item("PPT"))
            txtSA.Text = Common.Null(SDr.Item("SumAssured"))
            txtModalPremium.Text = Common.Null(SDr.Item("Premium"))
            ComboMode.Text = Common.Null(SDr.Item("Mode"))
            ' An empty or null date leaves the picker showing its earlier value, so a previously
            ' loaded policy's date can remain.
            If Not (IsDBNull(SDr.Item("DOC")) OrElse SDr.Item("DOC") = "") Then DOCdate.Text = Common.Null(SDr.Item("DOC"))
            If Not (IsDBNull(SDr.Item("FUP")) OrElse SDr.Item("FUP") = "") Then FUPdate.Text = Common.Null(SDr.Item("FUP"))
            Statuscode = Common.Null(SDr.Item("StatusCode"))
            ' Only codes "3" and "2" are mapped; any other code leaves the status combo as it was.
            If Statuscode = "3" Then CmbStatusCode.Text = "Inforce"
            If Statuscode = "2" Then CmbStatusCode.Text = "Paid up"
        Loop
        Finally
            ' If Open or ExecuteReader throws, the reader or command may never have been set,
            ' hence the Nothing checks.
            If SDr IsNot Nothing Then SDr.Close()
            If Scmd IsNot Nothing Then Scmd.Dispose()
            Scmd = Nothing

            Sconn.Close()
            Sconn.Dispose()
            Sconn = Nothing
        End Try

    End Sub

    Private Sub txtPolicyNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPolicyNumber.KeyPress
        ' This allows backspace (8) and the digits '0' to '9' (48 to 57). Marking any other key as
        ' handled drops it, so a '.' (46) cannot be typed and the value stays a whole number.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub cmbPlanCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPlanCode.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub cmbPolTerm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPolTerm.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub cmbPPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPPT.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtSA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSA.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtModalPremium_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtModalPremium.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub searchPolicy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles searchPolicy.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        ' Setting upper casing converts the text already in the box and any later typing.
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Runs a new search on every key release, so the grid always reflects the current text.
    ''' </summary>
    Private Sub searchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles searchName.KeyUp
        Dim SQLs, SCode As String
        Dim Scmd As OleDbCommand
        Dim Sconn As OleDbConnection
        Dim SDr As OleDbDataReader

        searchName.CharacterCasing = CharacterCasing.Upper
        ' An empty search box clears the grid and skips the query.
        If searchName.Text = "" Then
            D1.Rows.Clear()
            Exit Sub
        End If
        D1.Rows.Clear()
        ' DR is the index of the next grid row to fill. It is reset with the grid so that after
        ' Rows.Add it points at the row just added.
        DR = 0

        Dim Sr As Integer = 0

        ' AND binds tighter than OR, so this reads (name matches AND status 3) OR (name matches
        ' AND status 2). The pattern is therefore bound twice, once per ? in order.
        SQLs = "select * from NewPolicyMaster where CusName Like ? and StatusCode='3' or " _
            & " CusName Like ? and StatusCode='2' order by PolicyNumber"

        Sconn = New OleDbConnection(m.strConnAgent)
        Try
        Sconn.Open()


        Scmd = New OleDbCommand(SQLs, Sconn)
        ' Wrapping the text in % matches it anywhere in the name, so "RAM" also finds "SHRIRAM".
        Scmd.Parameters.AddWithValue("@CusName1", "%" & searchName.Text & "%")
        Scmd.Parameters.AddWithValue("@CusName2", "%" & searchName.Text & "%")
        SDr = Scmd.ExecuteReader
        Do While SDr.Read
            ' Rows without a policy number are skipped. Sr counts only the rows shown, so the
            ' serial numbers in column 0 run 1, 2, 3 with no gaps.
            If Not (IsDBNull(SDr.Item("PolicyNumber")) OrElse SDr.Item("PolicyNumber") = "") Then

                D1.Rows.Add()
                Sr += 1

                D1.Item(0, DR).Value = Sr
                D1.Item(1, DR).Value = SDr.Item("PolicyNumber")
                D1.Item(2, DR).Value = SDr.Item("CusName")
                D1.Item(3, DR).Value = SDr.Item("PlanCode")
                D1.Item(4, DR).Value = SDr.Item("Term")
                D1.Item(5, DR).Value = SDr.Item("PPT")
                D1.Item(6, DR).Value = SDr.Item("DOC")
                D1.Item(7, DR).Value = SDr.Item("FUP")
                D1.Item(8, DR).Value = SDr.Item("SumAssured")

                ' Every row matches the WHERE clause, so column 9 is set to one of the two labels
                ' below.
                SCode = SDr.Item("StatusCode")

                If SCode = "3" Then
                    D1.Item(9, DR).Value = "Inforce"
                End If

                If SCode = "2" Then
                    D1.Item(9, DR).Value = "Paid up"
                End If

                DR += 1


            End If
        Loop
        Finally
            ' Cleanup runs even when the query fails partway, leaving the grid with the rows added
            ' so far.
            If SDr IsNot Nothing Then SDr.Close()
            Sconn.Close()
            Sconn.Dispose()
            Sconn = Nothing

            If Scmd IsNot Nothing Then Scmd.Dispose()
            Scmd = Nothing
        End Try

    End Sub

    Private Sub searchPolicy_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles searchPolicy.KeyUp
        Dim SQLs, SCode As String
        Dim Scmd As OleDbCommand
        Dim Sconn As OleDbConnection
        Dim SDr As OleDbDataReader

        ' Policy numbers are matched the same way as names. The KeyPress filter on this box limits
        ' the pattern to digits.
        If searchPolicy.Text = "" Then
            D1.Rows.Clear()
            Exit Sub
        End If
        D1.Rows.Clear()
        DR = 0

        Dim Sr As Integer = 0

        ' As in the name search, AND is evaluated before OR, giving two bracketed status cases
        ' that share the same pattern.
        SQLs = "select * from NewPolicyMaster where PolicyNumber Like ? and StatusCode='3' or  PolicyNumber Like ? and StatusCode='2' order by PolicyNumber"

        Sconn = New OleDbConnection(m.strConnAgent)
        Try
        Sconn.Open()

        Scmd = New OleDbCommand(SQLs, Sconn)
        Scmd.Parameters.AddWithValue("@PolicyNumber1", "%" & searchPolicy.Text & "%")
        Scmd.Parameters.AddWithValue("@PolicyNumber2", "%" & searchPolicy.Text & "%")
        SDr = Scmd.ExecuteReader
        Do While SDr.Read
            If Not (IsDBNull(SDr.Item("PolicyNumber")) OrElse SDr.Item("PolicyNumber") = "") Then

                ' Rows are added one at a time and filled by index DR, which matches Rows.Count -
                ' 1 because the grid was cleared first.
                D1.Rows.Add()
                Sr += 1

                D1.Item(0, DR).Value = Sr
                D1.Item(1, DR).Value = SDr.Item("PolicyNumber")
                D1.Item(2, DR).Value = SDr.Item("CusName")
                D1.Item(3, DR).Value = SDr.Item("PlanCode")
                D1.Item(4, DR).Value = SDr.Item("Term")
                D1.Item(5, DR).Value = SDr.Item("PPT")
                D1.Item(6, DR).Value = SDr.Item("DOC")
                D1.Item(7, DR).Value = SDr.Item("FUP")
                D1.Item(8, DR).Value = SDr.Item("SumAssured")

                SCode = SDr.Item("StatusCode")

                If SCode = "3" Then
                    D1.Item(9, DR).Value = "Inforce"
                End If

                If SCode = "2" Then
                    D1.Item(9, DR).Value = "Paid up"
                End If

                DR += 1

            End If
        Loop
        Finally
            ' If opening the connection fails, the reader and command remain Nothing, and the
            ' checks avoid calling on them.
            If SDr IsNot Nothing Then SDr.Close()
            Sconn.Close()
            Sconn.Dispose()
            Sconn = Nothing

            If Scmd IsNot Nothing Then Scmd.Dispose()
            Scmd = Nothing
        End Try
    End Sub

End Class
