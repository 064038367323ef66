' Validates the policy entry form for four plan variants and loads a grid of policies that are in
' force or paid up. Each ValidateFields routine first clears the shared DataErrorBit flag, then
' walks a nested If/ElseIf chain that stops at the first bad field, shows a message box titled
' with m.strCompany, and sets DataErrorBit to True. The routines differ in which policy terms they
' accept, in whether they copy the term into cmbPPT, and in their final mode or premium check.
' fillgrid reads NewPolicyMaster through OleDb and writes one numbered row per usable record into
' D1, using the shared row index DR.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf


Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accepts a policy term from 5 to 54. Val turns non-numeric text into 0, so "abc" is rejected
    ''' here. The date checks read each date text by position: characters 1-2 are the day, 4-5 the
    ''' month and 7-10 the year. Mid returns an empty string when the text is too short, so a
    ''' missing part shows up as "".
    ''' </summary>
    Private Sub ValidateFields165()
        DataErrorBit = False

        If Not (Val(cmbPolTerm.Text) >= 5 And Val(cmbPolTerm.Text) < 55) Then
            MsgBox("Policy Term incorrect", MsgBoxStyle.Information, m.strCompany)
            cmbPolTerm.Focus()
            DataErrorBit = True
        Else
            ' Only after the term passes is it copied into cmbPPT, so this plan always gets a
            ' premium term equal to the policy term.
            cmbPPT.Text = cmbPolTerm.Text

            If txtSA.Text = "" Then
                MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
                txtSA.Focus()
                DataErrorBit = True
            ElseIf Not IsNumeric(txtSA.Text) Then
                MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
                txtSA.Focus()
                DataErrorBit = True
            ElseIf Mid(DOCdate.Text, 1, 2) = "" Then
                MsgBox("Day of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            ElseIf Mid(DOCdate.Text, 4, 2) = "" Then
                MsgBox("Month of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            ElseIf Not Mid(DOCdate.Text, 7, 4) = "" Then
                ' The day and month are checked for padding only after the year is present, so
                ' these steps run only on text that is at least seven characters long.
                If Mid(DOCdate.Text, 1, 2).Length < 2 Then
                    Mid(DOCdate.Text, 1, 2) = "0" & Mid(DOCdate.Text, 1, 2)
                End If

                If Mid(DOCdate.Text, 4, 2).Length < 2 Then
                    Mid(DOCdate.Text, 4, 2) = "0" & Mid(DOCdate.Text, 4, 2)
                End If

                ' Only the month and year of the FUP date are checked; its day is never examined
                ' in any of the four routines.
                If Mid(FUPdate.Text, 4, 2) = "" Then
                    MsgBox("Month of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                    DataErrorBit = True
                ElseIf Not Mid(FUPdate.Text, 7, 4) = "" Then
                    If Mid(FUPdate.Text, 4, 2).Length < 2 Then
                        Mid(FUPdate.Text, 4, 2) = "0" & Mid(FUPdate.Text, 4, 2)
                    End If

                    If Mid(DOBdate.Text, 1, 2) = "" Then
                        MsgBox("Day of birth not OK", MsgBoxStyle.Information, m.strCompany)
                        DataErrorBit = True
                    ElseIf Mid(DOBdate.Text, 4, 2) = "" Then
                        MsgBox("Month of birth not OK", MsgBoxStyle.Information, m.strCompany)
                        DataErrorBit = True
                    ElseIf Not Mid(DOBdate.Text, 7, 4) = "" Then
                        If Mid(DOBdate.Text, 1, 2).Length < 2 Then
                            Mid(DOBdate.Text, 1, 2) = "0" & Mid(DOBdate.Text, 1, 2)
                        End If

                        If Mid(DOBdate.Text, 4, 2).Length < 2 Then
                            Mid(DOBdate.Text, 4, 2) = "0" & Mid(DOBdate.Text, 4, 2)
                        End If

                        ' Mode is checked only after all three dates pass; an earlier failure
                        ' leaves this check unrun.
                        If ComboMode.Text = "" Then
                            MsgBox("Mode incorrect", MsgBoxStyle.Information, m.strCompany)
                            ComboMode.Focus()
                            DataErrorBit = True
                        End If

                    Else
                        MsgBox("year of birth not OK", MsgBoxStyle.Information, m.strCompany)
                        DataErrorBit = True
                    End If

                Else
                    MsgBox("year of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                    DataErrorBit = True
                End If
            Else
                MsgBox("year of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The policy term is not read until the sum assured, both dates and the mode have passed, so a
    ''' bad term is reported last. cmbPPT is left unchanged here.
    ''' </summary>
    Private Sub ValidateFields178()
        DataErrorBit = False


        If txtSA.Text = "" Then
            MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
        ElseIf Not IsNumeric(txtSA.Text) Then
            MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
        ElseIf Mid(DOCdate.Text, 1, 2) = "" Then
            MsgBox("Day of commencement not OK", MsgBoxStyle.Information, m.strCompany)
            DataErrorBit = True
        ElseIf Mid(DOCdate.Text, 4, 2) = "" Then
            MsgBox("Month of commencement not OK", MsgBoxStyle.Information, m.strCompany)
            DataErrorBit = True
        ElseIf Not Mid(DOCdate.Text, 7, 4) = "" Then
            If Mid(DOCdate.Text, 1, 2).Length < 2 Then
                Mid(DOCdate.Text, 1, 2) = "0" & Mid(DOCdate.Text, 1, 2)
            End If

            If Mid(DOCdate.Text, 4, 2).Length < 2 Then
                Mid(DOCdate.Text, 4, 2) = "0" & Mid(DOCdate.Text, 4, 2)
            End If

            If Mid(FUPdate.Text, 4, 2) = "" Then
                MsgBox("Month of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            ElseIf Not Mid(FUPdate.Text, 7, 4) = "" Then
                If Mid(FUPdate.Text, 4, 2).Length < 2 Then
                    Mid(FUPdate.Text, 4, 2) = "0" & Mid(FUPdate.Text, 4, 2)
                End If

                If ComboMode.Text = "" Then
                    MsgBox("Mode incorrect", MsgBoxStyle.Information, m.strCompany)
                    ComboMode.Focus()
                    DataErrorBit = True
                ElseIf Not (cmbPolTerm.Text = "10" Or cmbPolTerm.Text = "15" Or cmbPolTerm.Text = "20") Then
                    MsgBox("Policy Term has to be 10 or 15 or 20", MsgBoxStyle.Information, m.strCompany)
                    DataErrorBit = True
                    cmbPolTerm.Focus()
                End If
            Else
                MsgBox("year of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            End If
        Else
            MsgBox("year of commencement not OK", MsgBoxStyle.Information, m.strCompany)
            DataErrorBit = True
        End If
    End Sub

    ''' <summary>
    ''' The premium label and textbox are made visible before any check runs, so they stay shown
    ''' even when validation fails.
    ''' </summary>
    Private Sub ValidateFields179()
        Label16.Visible = True
        txtModalPremium.Visible = True

        DataErrorBit = False

        ' Only terms of 12, 16 or 20 pass, read through Val, so "12.0" counts as 12. The term is
        ' then copied into cmbPPT as in ValidateFields165.
        If Not (Val(cmbPolTerm.Text) = 12 Or Val(cmbPolTerm.Text) = 16 Or Val(cmbPolTerm.Text) = 20) Then
            MsgBox("Policy Term incorrect", MsgBoxStyle.Information, m.strCompany)
            cmbPolTerm.Focus()
            DataErrorBit = True
        Else
            cmbPPT.Text = cmbPolTerm.Text

            If txtSA.Text = "" Then
                MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
                txtSA.Focus()
                DataErrorBit = True
            ElseIf Not IsNumeric(txtSA.Text) Then
                MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
                txtSA.Focus()
                DataErrorBit = True
            ElseIf Mid(DOCdate.Text, 1, 2) = "" Then
                MsgBox("Day of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            ElseIf Mid(DOCdate.Text, 4, 2) = "" Then
                MsgBox("Month of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            ElseIf Not Mid(DOCdate.Text, 7, 4) = "" Then
                If Mid(DOCdate.Text, 1, 2).Length < 2 Then
                    Mid(DOCdate.Text, 1, 2) = "0" & Mid(DOCdate.Text, 1, 2)
                End If

                If Mid(DOCdate.Text, 4, 2).Length < 2 Then
                    Mid(DOCdate.Text, 4, 2) = "0" & Mid(DOCdate.Text, 4, 2)
                End If

                If Mid(FUPdate.Text, 4, 2) = "" Then
                    MsgBox("Month of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                    DataErrorBit = True
                ElseIf Not Mid(FUPdate.Text, 7, 4) = "" Then
                    If Mid(FUPdate.Text, 4, 2).Length < 2 Then
                        Mid(FUPdate.Text, 4, 2) = "0" & Mid(FUPdate.Text, 4, 2)
                    End If

                    If ComboMode.Text = "" Then
                        MsgBox("Mode incorrect", MsgBoxStyle.Information, m.strCompany)
                        ComboMode.Focus()
                        DataErrorBit = True
                    ElseIf Not (txtModalPremium.Text = "" Or Not IsNumeric(txtModalPremium.Text)) Then
                        cmbLA179.Text = "0"
                    Else
                        MsgBox("Mode premium invalid", MsgBoxStyle.Information, m.strCompany)
                        txtModalPremium.Focus()
                        DataErrorBit = True
                    End If
                Else
                    MsgBox("year of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                    DataErrorBit = True
                End If
            Else
                MsgBox("year of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other routines, this requires the term and the premium-paying term to differ. For
    ''' example, term 10 with PPT 10 fails at once, and term 10 with PPT 1 goes on.
    ''' </summary>
    Private Sub ValidateFields48()
        DataErrorBit = False


        If Val(cmbPolTerm.Text) <> Val(cmbPPT.Text) Then

            ' A PPT of 1 forces the mode to "Single" before any other check, so the later
            ' empty-mode check cannot fail in that case. This write also happens when a later
            ' check reports an error.
            If Val(cmbPPT.Text) = 1 Then
                ComboMode.Text = "Single"
            End If

            If txtSA.Text = "" Then
                MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
                txtSA.Focus()
                DataErrorBit = True
            ElseIf Not IsNumeric(txtSA.Text) Then
                MsgBox("Sum Assured Invalid", MsgBoxStyle.Information, m.strCompany)
                txtSA.Focus()
                DataErrorBit = True
            ElseIf Mid(DOCdate.Text, 1, 2) = "" Then
                MsgBox("Day of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            ElseIf Mid(DOCdate.Text, 4, 2) = "" Then
                MsgBox("Month of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            ElseIf Not Mid(DOCdate.Text, 7, 4) = "" Then
                If Mid(DOCdate.Text, 1, 2).Length < 2 Then
                    Mid(DOCdate.Text, 1, 2) = "0" & Mid(DOCdate.Text, 1, 2)
                End If

                If Mid(DOCdate.Text, 4, 2).Length < 2 Then
                    Mid(DOCdate.Text, 4, 2) = "0" & Mid(DOCdate.Text, 4, 2)
                End If

                If Mid(FUPdate.Text, 4, 2) = "" Then
                    MsgBox("Month of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                    DataErrorBit = True
                ElseIf Not Mid(FUPdate.Text, 7, 4) = "" Then
                    If Mid(FUPdate.Text, 4, 2).Length < 2 Then
                        Mid(FUPdate.Text, 4, 2) = "0" & Mid(FUPdate.Text, 4, 2)
                    End If

                    If ComboMode.Text = "" Then
                        MsgBox("Mode incorrect", MsgBoxStyle.Information, m.strCompany)
                        ComboMode.Focus()
                        DataErrorBit = True
                    End If
                Else
                    MsgBox("year of FUP not OK", MsgBoxStyle.Information, m.strCompany)
                    DataErrorBit = True
                End If
            Else
                MsgBox("Year of commencement not OK", MsgBoxStyle.Information, m.strCompany)
                DataErrorBit = True
            End If
        Else
            MsgBox("Policy Term and PPT need to be different", MsgBoxStyle.Information, m.strCompany)
            DataErrorBit = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds D1 from scratch. D1 is cleared first, then each usable record adds one row that
    ''' holds a running serial number, policy fields and a status label.
    ''' </summary>
    Private Sub fillgrid()

        D1.Rows.Clear()


        Dim x As Integer
        ' x is the serial number shown in column 0. It counts only the rows actually added, so
        ' skipped records leave no gaps.
        x = 0

        Dim sql3 As String

        ' Only status codes '2' and '3' are fetched, compared as text, and the order by
        ' PolicyNumber fixes the row order in the grid.
        sql3 = "select * from NewPolicyMaster where StatusCode='2' or  StatusCode='3' order by PolicyNumber"

        Dim cn3 As OleDbConnection = New OleDbConnection(m.strConnAgent)
        Dim cmd3 As OleDbCommand = New OleDbCommand(sql3, cn3)
        Dim reader3 As OleDbDataReader = Nothing
        Try
        cn3.Open()
        reader3 = cmd3.ExecuteReader()

        Do While reader3.Read()


            ' OrElse keeps the empty-string comparison from running on a DBNull value. Records
            ' with a null or empty policy number add no row and do not advance x or DR.
            If Not (IsDBNull(reader3("PolicyNumber")) OrElse reader3("PolicyNumber") = "") Then

                D1.Rows.Add()

                x = x + 1

                ' Cells are written to row DR, not to the index returned by Rows.Add. So DR must
                ' equal the index of the row just added, meaning 0 when the grid has just been
                ' cleared; this method does not reset it.
                D1.Item(0, DR).Value = x
                D1.Item(1, DR).Value = reader3("PolicyNumber")
                D1.Item(2, DR).Value = reader3("CusName")
                D1.Item(3, DR).Value = reader3("PlanCode")
                D1.Item(4, DR).Value = reader3("Term")
                D1.Item(5, DR).Value = reader3("PPT")
                D1.Item(6, DR).Value = reader3("DOC")
                D1.Item(7, DR).Value = reader3("FUP")
                D1.Item(8, DR).Value = reader3("SumAssured")

                ' CStr turns the status code into text so it can be compared with "3" and "2". The
                ' query returns only those two codes, so column 9 always gets one of the two
                ' labels.
                Dim RB As String = CStr(reader3("StatusCode"))

                If RB = "3" Then
                    D1.Item(9, DR).Value = "Inforce"
                End If

                If RB = "2" Then
                    D1.Item(9, DR).Value = "Paid up"
                End If

                ' DR is advanced only after a row has been filled, which keeps it in step with the
                ' number of rows in D1.
                DR = DR + 1
            End If


        Loop

        Finally
        ' The connection is closed once the loop ends or fails; on a normal finish every matching
        ' record has been read before it closes.
        If reader3 IsNot Nothing Then reader3.Close()
        ' The reader is closed before the connection and the command is disposed last. The
        ' connection is closed even when Open or Read throws, because these steps run in Finally.
        cn3.Close()
        cn3.Dispose()
        cn3 = Nothing
        cmd3.Dispose()
        cmd3 = Nothing
        End Try

    End Sub

End Class
