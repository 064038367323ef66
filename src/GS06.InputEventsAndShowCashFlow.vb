' Handles the GS06 form's input fields and builds its cash-flow display. KeyPress and KeyUp
' handlers filter keystrokes and force upper case. The Leave handlers reformat names, and they
' derive a date of birth from an age or an age from a date of birth (via CalAge). The two age/date
' handlers share Module3.q.ageEnteredBit: txtDOB_Leave clears it so a later txtAge_Leave does not
' overwrite a typed date. btnShowCashFlowNew calls SummariseGSCashFlowTable before reading the
' GScashflowtablesummary table into grid D1, then totals it, calls irrx and fills the
' MixPresentation form from DVG1.
Imports System.Data.OleDb
Partial Public Class GS06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the rate for rider code 1 with premium term 100 at the given age and term into the
    ''' form-level TRrate. Only the first matching row is used, and no match sets TRrate to 0.
    ''' </summary>
    Private Sub TermRiderAmt(ByVal xage, ByVal xterm)
        Dim conndb As OleDb.OleDbConnection
        conndb = New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        Dim commdb As OleDb.OleDbCommand
        Dim cmd As OleDb.OleDbDataReader
        Dim strSql As String = "SELECT Rate from RidersRateNew where Ridercode=1 and age = ? and term = ? and premterm = 100"
        conndb.Open()
        commdb = New OleDb.OleDbCommand(strSql, conndb)
        ' OleDb binds ? placeholders by position, not by name, so age must be added before term to
        ' match the SQL order.
        commdb.Parameters.AddWithValue("@age", xage)
        commdb.Parameters.AddWithValue("@term", xterm)
        cmd = commdb.ExecuteReader()

        If cmd.Read = False Then
            TRrate = 0
        Else
            TRrate = cmd("rate")

        End If
        commdb.Dispose()
        commdb = Nothing
        conndb.Close()
        conndb.Dispose()
        conndb = Nothing
    End Sub

    ''' <summary>
    ''' Fills txtDOB from the typed age only while ageEnteredBit is set, then clears the flag. An
    ''' empty box or a cleared flag leaves txtDOB untouched.
    ''' </summary>
    Private Sub txtAge_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAge.Leave
        Dim currentAge As String

        If txtAge.Text = "" Or Module3.q.ageEnteredBit = False Then
            Exit Sub
        End If
        If Module3.q.ageEnteredBit = True Then
            Module3.q.ageEnteredBit = False
            currentAge = String.Empty
            ' Birth year is the current year minus the age, so age 30 gives the current year minus
            ' 30, with today's day and month. Day and month are written without zero padding.
            currentAge = Val(Now.Year) - (Val(txtAge.Text))
            txtDOB.Text = String.Concat(Now.Day.ToString(), "/", Now.Month.ToString(), "/", currentAge)
        End If

    End Sub

    ''' <summary>
    ''' Rejects digit keys in the child's name; every other key, including control keys, passes
    ''' through.
    ''' </summary>
    Private Sub txtChildName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChildName.KeyPress
        If Char.IsNumber(e.KeyChar()) = True Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Once CharacterCasing is Upper, the TextBox converts existing and later text to upper case,
    ''' so setting it on each KeyUp only repeats the same state.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtChildName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChildName.KeyUp
        txtChildName.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Upper-cases the first letter and the letter after each of the first two separators (space or
    ''' dot), turning those separators into spaces. Later words stay as typed. Example: "ram.kumar"
    ''' becomes "Ram Kumar". If a separator is the last character, reading the next letter throws,
    ''' the exception is swallowed and the text stays as typed.
    ''' </summary>
    Private Sub txtChildName_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w As String
        Dim u As String = Nothing
        w = Nothing
        Dim F As String = Nothing
        Try
            If txtChildName.Text <> "" Then
                Dim flag As Integer = 0
                Dim z As String = txtChildName.Text
                Dim Len1 As Integer = txtChildName.Text.Length
                If Len1 > 0 Then
                    F = txtChildName.Text.Substring(0, 1).ToUpper
                End If
                Dim len2 As Integer = Len1 - 1
                Dim index As Integer = 1
                ' Scans from position 1 for the first space or dot. index stops on the separator,
                ' or on Len1 if there is none.
                Do While index <= len2
                    If Not (txtChildName.Text.Substring(index, 1) = " " Or txtChildName.Text.Substring(index, 1) = ".") Then
                        index += 1
                        Continue Do
                    Else
                        u = txtChildName.Text.Substring(index + 1, 1).ToUpper
                        flag += 1
                        Exit Do
                    End If
                Loop
                ' flag 0 means no separator was found, so only the first letter is upper-cased; a
                ' one-letter name works because Substring(1, 0) is empty.
                If flag <> 1 Then
                    txtChildName.Text = F & z.Substring(1, z.Length - 1)
                Else
                    ' Prefix is the first letter plus the text up to the separator, then a space
                    ' and the upper-cased letter u, then the rest from index+2. For "ram.kumar",
                    ' index is 3, the prefix is "Ram", and the rest is Substring(5, 9 - 5), which
                    ' is "umar".
                    Dim xx As String = F & z.Substring(1, index - 1) & " " & u & (z.Substring(index + 2, Len1 - ((F & z.Substring(1, index - 1)).Length + 2)))
                    Dim P_I As Integer = index + 1
                    Dim p_len As Integer = xx.Length - 1
                    Dim cnt As Integer = P_I
                    ' Second scan starts at index+1, the letter just upper-cased, and looks for
                    ' the next separator in the rebuilt text xx.
                    Do While cnt <= p_len
                        If Not (xx.Substring(cnt, 1) = " " Or xx.Substring(cnt, 1) = ".") Then
                            cnt += 1
                            Continue Do
                        Else
                            w = xx.Substring(cnt + 1, 1).ToUpper
                            flag += 1
                            Exit Do
                        End If
                    Loop

                    ' flag still 1 means no second separator: cnt has run to xx.Length, so
                    ' Substring(0, cnt) is all of xx.
                    If flag = 1 Then
                        txtChildName.Text = xx.Substring(0, cnt)
                    ElseIf flag = 2 Then
                        ' Joins the text before the second separator, a space, the upper-cased
                        ' letter w, and everything after position cnt+1. The length of
                        ' Substring(0, cnt+2) is simply cnt+2.
                        txtChildName.Text = xx.Substring(0, cnt) & " " & w & xx.Substring((xx.Substring(0, cnt + 2)).Length, xx.Length - (xx.Substring(0, cnt + 2)).Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Skips when the text equals today's date in unpadded d/m/yyyy form. Otherwise it clears
    ''' ageEnteredBit so txtAge_Leave will not overwrite the typed date, resets dobLength and passes
    ''' the parsed day, month and year to CalAge.
    ''' </summary>
    Private Sub txtDOB_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim dob As String = txtDOB.Text
        If dob <> String.Concat(Now.Day, "/", Now.Month, "/", Now.Year) Then
            Module3.q.ageEnteredBit = False ' tp indicate to txtage.leave event does not calculate txtdob based on txtage
            dobLength = 0
            ' Fixed slices at positions 1-2, 4-5 and 7-10 assume zero-padded dd/mm/yyyy, so the
            ' day and month must each be two characters.
            Dim custdobDate As Integer = CInt(Val(Mid(txtDOB.Text, 1, 2)))
            Dim custdobMonth As Integer = CInt(Val(Mid(txtDOB.Text, 4, 2)))
            Dim custdobYear As Integer = CInt(Val(Mid(txtDOB.Text, 7, 4)))

            Call CalAge(custdobDate, custdobMonth, custdobYear)
        End If

    End Sub

    ''' <summary>
    ''' Pads a one-character day or month slice with a leading zero and rewrites the text as
    ''' dd/mm/yyyy. A year slice shorter than four characters, or any non-numeric part, shows a
    ''' message titled with strCompany and leaves the text unchanged.
    ''' </summary>
    Private Sub txtDOB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dobDate As String = ""
        Dim dobMonth As String = ""
        Dim dobYear As String = ""

        dobDate = Mid(txtDOB.Text, 1, 2)
        dobMonth = Mid(txtDOB.Text, 4, 2)
        dobYear = Mid(txtDOB.Text, 7, 4)

        ' Padding only applies when the text ends early; slices are taken at fixed positions, so
        ' an unpadded day such as "7/" is still two characters long.
        If dobDate.Length < 2 Then
            dobDate = "0" & dobDate

        End If
        If dobMonth.Length < 2 Then
            dobMonth = "0" & dobMonth

        End If
        If dobYear.Length < 4 Then
            MsgBox("Invalid date entered. Pl. Rectify and  ensure the date of birth entered is in dd/mm/yyyy format", MsgBoxStyle.Information, Module3.q.strCompany)
        ElseIf Not IsNumeric(dobDate) Then
            MsgBox("Invalid date entered. Pl. rectify and ensure the date of birth entered is in dd/mm/yyyy format", MsgBoxStyle.Information, Module3.q.strCompany)
        ElseIf Not IsNumeric(dobMonth) Then
            MsgBox("Invalid date entered. Pl. rectify and ensure the date of birth entered is in dd/mm/yyyy format", MsgBoxStyle.Information, Module3.q.strCompany)
        ElseIf Not IsNumeric(dobYear) Then
            MsgBox("Invalid date entered. Pl. rectify.", MsgBoxStyle.Information, Module3.q.strCompany)
        Else
            txtDOB.Text = dobDate & "/" & dobMonth & "/" & dobYear
        End If

    End Sub

    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w As String
        Dim u As String = Nothing
        w = Nothing
        Dim F As String = Nothing
        Try
            If txtName.Text <> "" Then

                Dim flag As Integer = 0
                Dim z As String = txtName.Text
                Dim Len1 As Integer = txtName.Text.Length
                If Len1 > 0 Then
                    F = txtName.Text.Substring(0, 1).ToUpper
                End If
                Dim len2 As Integer = Len1 - 1
                Dim index As Integer = 1
                Do While index <= len2
                    If Not (txtName.Text.Substring(index, 1) = " " Or txtName.Text.Substring(index, 1) = ".") Then
                        index += 1
                        Continue Do
                    Else
                        u = txtName.Text.Substring(index + 1, 1).ToUpper
                        flag += 1
                        Exit Do
                    End If
                Loop
                If flag <> 1 Then
                    txtName.Text = F & z.Substring(1, z.Length - 1)
                Else
                    Dim xx As String = F & z.Substring(1, index - 1) & " " & u & (z.Substring(index + 2, Len1 - ((F & z.Substring(1, index - 1)).Length + 2)))
                    Dim P_I As Integer = index + 1
                    Dim p_len As Integer = xx.Length - 1
                    Dim cnt As Integer = P_I
                    Do While cnt <= p_len
                        If Not (xx.Substring(cnt, 1) = " " Or xx.Substring(cnt, 1) = ".") Then
                            cnt += 1
                            Continue Do
                        Else
                            w = xx.Substring(cnt + 1, 1).ToUpper
                            flag += 1
                            Exit Do
                        End If
                    Loop
                    If flag = 1 Then
                        txtName.Text = xx.Substring(0, cnt)
                    ElseIf flag = 2 Then
                        txtName.Text = xx.Substring(0, cnt) & " " & w & xx.Substring((xx.Substring(0, cnt + 2)).Length, xx.Length - (xx.Substring(0, cnt + 2)).Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Digit-only filter: a non-digit is first suppressed, then any control key such as Backspace
    ''' is let through, so the second test overrides the first. The five handlers below use the same
    ''' pattern.
    ''' </summary>
    Private Sub txtTaxRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTaxRate.KeyPress
        If Char.IsNumber(e.KeyChar()) = False Then
            e.Handled = True
        End If
        If Char.IsControl(e.KeyChar()) = True Then
            e.Handled = False
        End If
    End Sub

    Private Sub txtToAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtToAge.KeyPress
        If Char.IsNumber(e.KeyChar()) = False Then
            e.Handled = True
        End If
        If Char.IsControl(e.KeyChar()) = True Then
            e.Handled = False
        End If
    End Sub

    Private Sub txtYlyCashReqd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYlyCashReqd.KeyPress
        If Char.IsNumber(e.KeyChar()) = False Then
            e.Handled = True
        End If
        If Char.IsControl(e.KeyChar()) = True Then
            e.Handled = False
        End If
    End Sub

    Private Sub txtFromAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFromAge.KeyPress
        If Char.IsNumber(e.KeyChar()) = False Then
            e.Handled = True
        End If
        If Char.IsControl(e.KeyChar()) = True Then
            e.Handled = False
        End If
    End Sub

    Private Sub txtChildAge_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChildAge.KeyPress
        If Char.IsNumber(e.KeyChar()) = False Then
            e.Handled = True
        End If
        If Char.IsControl(e.KeyChar()) = True Then
            e.Handled = False
        End If
    End Sub

    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        If Char.IsNumber(e.KeyChar()) = False Then
            e.Handled = True
        End If
        If Char.IsControl(e.KeyChar()) = True Then
            e.Handled = False
        End If
    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Populates D1 row by row instead of binding, so any earlier DataSource is cleared first and
    ''' the exception, if any, ignored. The header boxes are copied from the values held in
    ''' Module3.q.
    ''' </summary>
    Private Sub btnShowCashFlowNew()
        Try
            D1.DataSource = Nothing
            D1.Refresh()
        Catch ex As Exception

        End Try

        txtAge1.Text = Module3.q.age_txt
        txttitle1.Text = Module3.q.title_txt
        txtDOB1.Text = Module3.q.dob_txt
        txtName1.Text = Module3.q.Name_txt

        ' Must run before the query below so GScashflowtablesummary reflects the current inputs.
        SummariseGSCashFlowTable()

        Dim RN As Integer = 0
        ' Each record read adds one row, so RowCount stays two above the number of records. With
        ' three records it ends at 5, leaving rows 3 and 4 blank.
        D1.RowCount = 2
        Dim strSQL As String = "select * from GScashflowtablesummary order by gs1age"
        Dim oDb1 As New OleDbConnection(Module3.q.strConnXLDB)
        If oDb1.State = ConnectionState.Open Then
            oDb1.Close()
        End If
        oDb1.Open()
        Dim oCmd4 As New OleDbCommand(strSQL, oDb1)
        Dim oRdr3 As OleDbDataReader
        oRdr3 = oCmd4.ExecuteReader
        While oRdr3.Read
            D1.Item(0, RN).Value = oRdr3.Item("GS1Age")
            D1.Item(1, RN).Value = oRdr3.Item("GS1NRC")
            D1.Item(2, RN).Value = oRdr3.Item("GS1ARC")
            D1.Item(3, RN).Value = oRdr3.Item("GS1YlyPrm")
            D1.Item(4, RN).Value = oRdr3.Item("GS1TaxSaved")
            D1.Item(5, RN).Value = oRdr3.Item("GS1NetOutgo")
            D1.Item(6, RN).Value = oRdr3.Item("GS1MatAmt")
            ' Column 7 is maturity amount minus net outgo; for example, 50000 and 12000 give
            ' 38000.
            D1.Item(7, RN).Value = Val(D1.Item(6, RN).Value) - Val(D1.Item(5, RN).Value)

            RN = RN + 1
            D1.RowCount = D1.RowCount + 1
        End While
        oDb1.Close()
        oDb1.Dispose()
        oDb1 = Nothing

        oCmd4.Dispose()
        oCmd4 = Nothing


        txtReceipts1.Text = "0"
        txtOutgoG1.Text = "0"
        txtOutgoN1.Text = "0"

        Dim j As Integer
        j = 0
        ' The loop covers every row including the blank trailing ones, summing gross outgo (column
        ' 3) and net outgo (column 5).
        Dim t As Integer = D1.RowCount - 1

        For j = 0 To t
            txtOutgoG1.Text = Val(txtOutgoG1.Text) + Val(D1.Item(3, j).Value)
            txtOutgoN1.Text = Val(txtOutgoN1.Text) + Val(D1.Item(5, j).Value)
            ' Receipts add only positive column-7 values: rows of 5000, -2000 and 3000 total 8000.
            If Val(D1.Item(7, j).Value) > 0 Then
                txtReceipts1.Text = Val(txtReceipts1.Text) + Val(D1.Item(7, j).Value)
            End If
        Next
        irrx()
        My.Forms.MixPresentation.PlanName.Text = "CHILD EDUCATIONS"
        My.Forms.MixPresentation.clName.Text = txttitle.Text & " " & txtName.Text
        My.Forms.MixPresentation.PlanSummary.Rows.Clear()
        My.Forms.MixPresentation.CashFlowMix.Rows.Clear()
        Dim jx As Integer
        ' Integer totals; the Object cell values are converted implicitly as they are added.
        Dim ygrp, ygrsi, ygrguar, ygrSs, ygrgr As Integer
        ygrp = 0
        ygrguar = 0
        ygrSs = 0
        ygrsi = 0
        ygrgr = 0
        For jx = 0 To DVG1.Rows.Count - 1

            ygrp = ygrp + DVG1.Rows(jx).Cells(2).Value
            ygrguar = ygrguar + DVG1.Rows(jx).Cells(6).Value
            ygrsi = ygrsi + DVG1.Rows(jx).Cells(7).Value
            ygrSs = ygrSs + DVG1.Rows(jx).Cells(8).Value
            ygrgr = ygrgr + DVG1.Rows(jx).Cells(9).Value

            ' Each PlanSummary row holds a serial number, a "90/x/x" label built from DVG1 column
            ' 10, and columns 2, 6, 7, 8 and 9 in the same order as the Total row added after the
            ' loop.
            My.Forms.MixPresentation.PlanSummary.Rows.Add(jx + 1, "90/" & DVG1.Rows(jx).Cells(10).Value & "/" & DVG1.Rows(jx).Cells(10).Value, DVG1.Rows(jx).Cells(2).Value, DVG1.Rows(jx).Cells(6).Value, DVG1.Rows(jx).Cells(7).Value, DVG1.Rows(jx).Cells(8).Value, DVG1.Rows(jx).Cells(9).Value, "", "")

        Next
        My.Forms.MixPresentation.PlanSummary.Rows.Add("", "Total", ygrp, ygrguar, ygrsi, ygrSs, ygrgr, "", "")
        My.Forms.MixPresentation.Show()
    End Sub

    ''' <summary>
    ''' Copies ele(0) through ele(lc) into savedEle. i starts at -1 and is incremented before use,
    ''' so lc+1 elements are copied, and an lc of -1 copies none. Both arrays need at least lc+1
    ''' slots.
    ''' </summary>
    Private Sub Dosave(ByVal lc)
        Dim i As Integer = -1
        While i < lc
            i = i + 1
            savedEle(i) = ele(i)
        End While
    End Sub



End Class
