' Event handlers on the Mainpr form keep the entry fields in step with each other and drive the
' proposal list. Age boxes rewrite the date-of-birth boxes, and rate and sum boxes clear or
' recompute dependent amounts; the plan code in txtPlanCode selects plan-specific behaviour. Flags
' such as AgeEnteredBit, nbd2EnteredBIT and Existing149SAenteredBIT are set on KeyUp and read on
' LostFocus, so a value only takes effect when the user has actually typed before leaving the box.
' Other handlers insert a plan-165 working-sheet row, run the Step1/Step2/Step3 sequence, and
' rebuild DataGridView1 by deleting unchecked rows from InputToPresentation.
Imports System
Imports System.IO.Directory
Imports System.Data
Imports System.Data.OleDb


Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For plan 913, typing a rate blanks the sum, maturity and premium boxes so stale amounts are
    ''' not kept, and the LA checkbox is ticked (1 is Checked) on every keystroke.
    ''' </summary>
    Private Sub txtLArate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLArate.KeyUp
        If txtPlanCode.Text = "913" Then
            txtSA.Text = ""
            txtMatAmt.Text = ""
            txtPrm.Text = ""
            txtSubsPrm.Text = ""
        End If
        cbLA.CheckState = 1
    End Sub
    ''' <summary>
    ''' Leaving the rate box recomputes the premium with whatever rate is now entered.
    ''' </summary>
    Private Sub txtLArate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLArate.LostFocus
        CalPremium()

    End Sub

    Private Sub txtNBD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNBD.KeyUp
        AgeEnteredBit = True
    End Sub
    ''' <summary>
    ''' Builds a dd/mm/yyyy date from today's day and month and a year of today's year minus the
    ''' entered age. For example, day 7 becomes "07", and age 30 gives today's year minus 30. An
    ''' empty age box gives Val 0, so the year stays the current one.
    ''' </summary>
    Private Sub txtNBD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNBD.LostFocus
        Dim str1 As String
        Dim str2 As String
        ' Mid on the Integer day converts it to text; a day never exceeds two digits, so only
        ' short values need padding.
        str1 = Mid(Today.Day, 1, 2)
        If str1.Length < 2 Then
            str1 = "0" + str1
        End If
        str2 = Mid(Today.Month, 1, 2)
        If str2.Length < 2 Then
            str2 = "0" + str2
        End If
        ' A date of birth typed directly is not overwritten by one derived from the age.
        If DOBEnteredBit = False Then
            txtDOB.Text = str1 & "/" & str2 & "/" & Today.Year - Val(txtNBD.Text)
        End If

        ' The plan list is refreshed with the new age by calling the button handler directly,
        ' passing this event's sender and args.
        txtLBD.Text = txtNBD.Text
        BtnShowPlans_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The second-life age only counts as entered when no second date of birth has been typed.
    ''' </summary>
    Private Sub txtNBD2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNBD2.KeyUp
        If DOB2EnteredBit = False Then
            nbd2EnteredBIT = True
        End If

    End Sub
    ''' <summary>
    ''' Keeps characters 1-2 and 4-5 of the existing second date (day and month, assuming
    ''' dd/mm/yyyy) and replaces only the year with today's year minus the age. The flag is not
    ''' reset here, so later exits rewrite the date again.
    ''' </summary>
    Private Sub txtNBD2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNBD2.LostFocus
        If nbd2EnteredBIT = True Then
            txtLBD2.Text = txtNBD2.Text
            txtDOB2.Text = Mid(txtDOB2.Text, 1, 2) & "/" & Mid(txtDOB2.Text, 4, 2) & "/" & Today.Year - Val(txtNBD2.Text)
        End If

    End Sub

    ''' <summary>
    ''' Moves focus straight to the fund type selector after the premium box.
    ''' </summary>
    Private Sub txtPrm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ComboFundType.Focus()
    End Sub

    ''' <summary>
    ''' Editing the sum assured clears both rider rates and unticks their checkboxes (0 is
    ''' Unchecked), so rates tied to the old sum are not reused.
    ''' </summary>
    Private Sub txtSA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        txtLArate.Text = ""
        txtFABrate.Text = ""
        cbLA.CheckState = 0
        CBIncludeFAB.CheckState = 0

    End Sub

    ''' <summary>
    ''' Only plan 149 tracks an edit to this box.
    ''' </summary>
    Private Sub txtSubsPrm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSubsPrm.KeyUp
        If txtPlanCode.Text = "149" Then
            Existing149SAenteredBIT = True
        End If
    End Sub
    ''' <summary>
    ''' The flag is cleared before storing, so a later exit without typing leaves m.Plan149ACCsa
    ''' alone. Val reads the leading numeric part, and gives 0 for non-numeric text.
    ''' </summary>
    Private Sub txtSubsPrm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubsPrm.LostFocus
        If txtPlanCode.Text = "149" Then
            If Existing149SAenteredBIT = True Then
                Existing149SAenteredBIT = False
                m.Plan149ACCsa = Val(txtSubsPrm.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts one year's row of the plan-165 working sheet, with psrno1 and psrno2 fixed to '0'.
    ''' OleDb placeholders are positional, so the AddWithValue calls must stay in the same order as
    ''' the column list; the "?" names are ignored.
    ''' </summary>
    Private Sub WriteToPlan165WorkingSheetNEW(ByVal csrno As Integer, ByVal yr165 As Integer, ByVal fvboy165 As Double, ByVal invprm165 As Double,
                                              ByVal deathsa165 As Double, ByVal deathla165 As Double, ByVal ropamt165 As Double,
                                              ByVal riskcoveramt165 As Double, ByVal mrate165 As Double,
                                              ByVal mortcharge165 As Double, ByVal fveoy165 As Double,
                                              ByVal policyterm165 As Integer, ByVal intrate165 As Double, ByVal ABpremium165 As Double)
        Dim strSql = "insert into Plan165WorkingSheetNEW(psrno1, psrno2, csrno, yr165, fvboy165, invprm165, deathsa165, deathla165, ropamt165, riskcoveramt165, mrate165, mortcharge165, fveoy165, policyterm, intrate,ABpremium165) values("
        strSql = strSql & "'0','0',?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        ' A fresh connection is opened and closed for each row written; because it has just been
        ' created, it is always closed at the check.
        Dim conn As New OleDbConnection(m.strConnAgent)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim oleDbCmd As New OleDbCommand(strSql, conn)
        oleDbCmd.Parameters.AddWithValue("?", csrno)
        oleDbCmd.Parameters.AddWithValue("?", yr165)
        oleDbCmd.Parameters.AddWithValue("?", fvboy165)
        oleDbCmd.Parameters.AddWithValue("?", invprm165)
        oleDbCmd.Parameters.AddWithValue("?", deathsa165)
        oleDbCmd.Parameters.AddWithValue("?", deathla165)
        oleDbCmd.Parameters.AddWithValue("?", ropamt165)
        oleDbCmd.Parameters.AddWithValue("?", riskcoveramt165)
        oleDbCmd.Parameters.AddWithValue("?", mrate165)
        oleDbCmd.Parameters.AddWithValue("?", mortcharge165)
        oleDbCmd.Parameters.AddWithValue("?", fveoy165)
        oleDbCmd.Parameters.AddWithValue("?", policyterm165)
        oleDbCmd.Parameters.AddWithValue("?", intrate165)
        oleDbCmd.Parameters.AddWithValue("?", ABpremium165)
        oleDbCmd.ExecuteNonQuery()
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub

    ''' <summary>
    ''' The two plan checks are independent: 809 opens the LA explanation form and 159 shows the
    ''' fixed loyalty-addition table.
    ''' </summary>
    Private Sub btnAboutLA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutLA.Click
        If txtPlanCode.Text = "809" Then
            LAexp.Show()
        End If
        If txtPlanCode.Text = "159" Then
            MsgBox("Loyalty additions declared by LIC as on 31.3.2011 are: " & vbCrLf _
                   & "Rs.25/- for Policy Year 4;" & vbCrLf _
                   & "Rs.30/- for Policy Year 5;" & vbCrLf _
                   & "Rs.35/- for policy Year 6;" & vbCrLf _
                   & "Rs.40/- for Policy Year 7;" & vbCrLf _
                   & "Rs.45/- for policy Year 8;" & vbCrLf _
                   & "Rs.55/- for policy Year 9;" & vbCrLf _
                   & "Rs.65/- for policy year 10;" & vbCrLf _
                   & "Rs.75/- for policy Year 11." & vbCrLf _
                   & "These rates are per %0 sum assured. LA as declared has been incorporated in the cashflow calculations.", MsgBoxStyle.Information, m.strCompany)

        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next swallows any error from the age calculation, for example while a date
    ''' is half-typed.
    ''' </summary>
    Private Sub txtDOB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        btnCalAg()
    End Sub

    Private Sub txtDOB2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        btnCalJtLifeAg()
    End Sub

    ''' <summary>
    ''' Column 11 of D13 is cleared first, so rows with no match end up False. Each DataGridView1
    ''' row's csrno (cell 9) is then matched against cells 7, 8 and 9 of each D13 row joined as
    ''' text. For example, "A", "B" and "C" join to "ABC". A match copies that row's checkbox into
    ''' cell 11.
    ''' </summary>
    Private Sub SelectAll()
        Dim i As Integer
        For i = 0 To D13.Rows.Count - 1
            D13.Rows(i).Cells(11).Value = False
        Next
        Dim i1 As Integer
        Dim i2 As Integer
        For i1 = 0 To DataGridView1.Rows.Count - 1
            For i2 = 0 To D13.Rows.Count - 1
                If (D13.Rows(i2).Cells(7).Value & D13.Rows(i2).Cells(8).Value & D13.Rows(i2).Cells(9).Value) = DataGridView1.Rows(i1).Cells(9).Value Then
                    D13.Rows(i2).Cells(11).Value = DataGridView1.Rows(i1).Cells(0).Value
                End If


            Next
        Next
    End Sub

    ''' <summary>
    ''' Order matters: a new record number is taken and single-premium state is reset before
    ''' anything is saved. When SCType is "N", the entry is saved and the list is filled if empty
    ''' before all three steps run. Otherwise only Step2 and Step3 run. For plan 192,
    ''' D1.Item(column, row) relabels column 1 of rows 0-4 and 6; row 5 keeps its label.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        NextCR()
        m.jeevanAkshaya = "N"
        SinglDelete()
        m.SglTitel = txtNameTitle1.Text
        If m.SCType = "N" Then
            SaveCot()
            If DataGridView1.Rows.Count = 0 Then addlist()

            Step1()
            Step2()
            Step3()
            If txtPlanCode.Text = "192" Then
                D1.Item(1, 0).Value = "Base S.A."
                D1.Item(1, 1).Value = "Acc. S.A."
                D1.Item(1, 2).Value = "T.R.S.A."
                D1.Item(1, 3).Value = "CIR S.A."
                D1.Item(1, 4).Value = "CIR-PWB"
                D1.Item(1, 6).Value = "Total"
            End If
        Else
            Step2()
            Step3()
            If txtPlanCode.Text = "192" Then
                D1.Item(1, 0).Value = "Base S.A."
                D1.Item(1, 1).Value = "Acc. S.A."
                D1.Item(1, 2).Value = "T.R.S.A."
                D1.Item(1, 3).Value = "CIR S.A."
                D1.Item(1, 4).Value = "CIR-PWB"
                D1.Item(1, 6).Value = "Total"
            End If
        End If
    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a failing step is skipped and the rest still run. This includes
    ''' the scroll below, which fails on an empty grid (index -1).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveCot()
        Step1()

        addlist()
        btnNextpro()
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Black
        Next
        Dim i2 As Integer
        For i2 = 0 To DataGridView2.Rows.Count - 1
            DataGridView2.Rows(i2).DefaultCellStyle.ForeColor = Color.Black
        Next
    End Sub

    ''' <summary>
    ''' Checked rows are copied to DataGridView3, and each unchecked row's CSRNo is deleted from
    ''' InputToPresentation. DataGridView1 is then cleared and refilled from the copy, so rows are
    ''' never removed while being iterated.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        DataGridView3.Rows.Clear()
        Dim i As Integer
        Dim csrno As String
        Dim dob As String
        Dim titel As String
        Dim nextname As String
        Dim snm As String
        Dim plan As String
        Dim ppt As String
        Dim pt As String
        Dim prem As String
        Dim delcsrno As String
        Dim strSql As String
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(0).Value = True Then
                titel = DataGridView1.Rows(i).Cells(1).Value
                nextname = DataGridView1.Rows(i).Cells(2).Value
                snm = DataGridView1.Rows(i).Cells(3).Value
                dob = DataGridView1.Rows(i).Cells(4).Value
                plan = DataGridView1.Rows(i).Cells(5).Value
                pt = DataGridView1.Rows(i).Cells(6).Value
                ppt = DataGridView1.Rows(i).Cells(7).Value
                prem = DataGridView1.Rows(i).Cells(8).Value
                csrno = DataGridView1.Rows(i).Cells(9).Value
                DataGridView3.Rows.Add(True, titel, nextname, snm, dob, plan, pt, ppt, prem, csrno)
            Else
                delcsrno = DataGridView1.Rows(i).Cells(9).Value
                ' One connection is opened and closed per unchecked row deleted.
                strSql = "delete from InputToPresentation where CSRNo= ?"
                Dim conn As New OleDbConnection(m.strConnXLDB)
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn.Open()
                Dim cmd As New OleDbCommand(strSql, conn)
                cmd.Parameters.AddWithValue("?", delcsrno)
                cmd.ExecuteNonQuery()
                conn.Close()
                conn.Dispose()
                conn = Nothing
                cmd.Dispose()
                cmd = Nothing

            End If
        Next
        DataGridView1.Rows.Clear()
        Dim i2 As Integer
        Dim titel2 As String
        Dim nextname2 As String
        Dim snm2 As String
        Dim dob2 As String
        Dim plan2 As String
        Dim ppt2 As String
        Dim pt2 As String
        Dim prem2 As String
        Dim csrno2 As String

        For i2 = 0 To DataGridView3.Rows.Count - 1

            titel2 = DataGridView3.Rows(i2).Cells(1).Value
            nextname2 = DataGridView3.Rows(i2).Cells(2).Value
            snm2 = DataGridView3.Rows(i2).Cells(3).Value
            dob2 = DataGridView3.Rows(i2).Cells(4).Value
            plan2 = DataGridView3.Rows(i2).Cells(5).Value
            pt2 = DataGridView3.Rows(i2).Cells(6).Value
            ppt2 = DataGridView3.Rows(i2).Cells(7).Value
            prem2 = DataGridView3.Rows(i2).Cells(8).Value
            csrno2 = DataGridView3.Rows(i2).Cells(9).Value
            ' Every refilled row is re-added with its checkbox True, since only checked rows
            ' survived.
            DataGridView1.Rows.Add(True, titel2, nextname2, snm2, dob2, plan2, pt2, ppt2, prem2, csrno2)
        Next

        ' The next-proposal state is refreshed after the list rebuild, and all rows are reset to
        ' black text.
        btnNextpro()
        Dim i1 As Integer
        For i1 = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i1).DefaultCellStyle.ForeColor = Color.Black
        Next
        Dim i3 As Integer
        For i3 = 0 To DataGridView2.Rows.Count - 1
            DataGridView2.Rows(i3).DefaultCellStyle.ForeColor = Color.Black
        Next
    End Sub
End Class
