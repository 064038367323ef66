' Collects a proposer's age, date of birth, plan, term and sums assured, works out a sum at risk,
' and hands the details to an underwriting form. The age and date-of-birth boxes feed each other.
' Typing an age sets ageEnteredBit, and leaving that box writes a DOB derived from today's date in
' TodayH. Leaving the DOB box recomputes the age through CalAge. The report buttons check each
' field in turn, copy the results into shared fields on gbl, and open the adult or minor
' underwriting form by age.
Imports gbl = Perfect_Agent_Plus.Module3.q
Public Class Medical
    Dim indexnumber As Integer
    Dim dobLength As Integer
    ''' <summary>
    ''' Set by every keypress in the age box and cleared once a DOB is derived from it or the DOB
    ''' box is left; CalAge reads it to tell a typed age from a computed one.
    ''' </summary>
    Public ageEnteredBit As Boolean
    ''' <summary>
    ''' Fills the sex and title lists and picks Male and Mr. as defaults; any exception during setup
    ''' is swallowed so the form still opens.
    ''' </summary>
    Private Sub Medical_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ComboMF.Items.Clear()
            ComboMF.Items.Add("Male")
            ComboMF.Items.Add("Female")
            ComboMF.Text = "Male"

            txttitle.Items.Clear()

            txttitle.Items.Add("Mr.")
            txttitle.Items.Add("Mr ")
            txttitle.Items.Add("Mrs ")
            txttitle.Items.Add("Mrs.")
            txttitle.Items.Add("Mrs ")
            txttitle.Items.Add("Miss.")
            txttitle.Items.Add("Miss ")
            txttitle.Items.Add("Mast.")
            txttitle.Items.Add("Mast ")
            txttitle.Items.Add("Shri ")
            txttitle.Items.Add("Smt.")
            txttitle.Items.Add("Smt ")
            ' The empty entry lets the user pick no title at all.
            txttitle.Items.Add("")
            txttitle.Text = "Mr."

            FillAutoComplete()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reports shares the validation and routing of btnWhetherMedOrNonMed by calling its handler
    ''' directly.
    ''' </summary>
    Private Sub btnREPORTS_Click(sender As System.Object, e As System.EventArgs) Handles btnREPORTS.Click
        btnWhetherMedOrNonMed_Click(sender, e)
    End Sub
    Private Sub btnWhetherMedOrNonMed_Click(sender As Object, e As EventArgs) Handles btnWhetherMedOrNonMed.Click
        ' True only for plan 171 or 175 with a zero term rider SA; in that case no sum at risk is
        ' computed, no form opens, and the loop at the end shows its message once.
        Dim skipStep4 As Boolean = False
        'Clear previous entries 
        gbl.SelectedFemaleCategory = ""
        gbl.SelectedFemaleAge = 0
        gbl.SelecgtedFemaleSumAtRisk = 0
        gbl.SelectedPlanCode = ""
        gbl.SelectedCISA = 0
        gbl.SelectedTermRiderSA = 0
        gbl.SelectedPWBsa = 0
        gbl.SelectedSex = ""
        gbl.SelectedPPTerm = 0

        Dim currentplansa As Double

        ' Checks run in a fixed order: age, plan, term, SA, term rider SA, CI SA, previous SA. The
        ' first failure shows a message and focuses that box, so later fields are left unchecked.
        If txtqagelbd.Text = "" Or IsNumeric(txtqagelbd.Text) = False Then
            MsgBox("Entry Age Blank/invalid", MsgBoxStyle.Information, gbl.strCompany)
            txtqagelbd.Focus()
        Else
            If txtPlan.Text = "" Or IsNumeric(txtPlan.Text) = False Then
                MsgBox("Plan Code Blank/invalid", MsgBoxStyle.Information, gbl.strCompany)
                txtPlan.Focus()
            Else
                If txtPolTerm.Text = "" Or IsNumeric(txtPolTerm.Text) = False Then
                    MsgBox("Pol Term Blank/invalid", MsgBoxStyle.Information, gbl.strCompany)
                    txtPolTerm.Focus()
                Else
                    If txtSA.Text <> "" And IsNumeric(txtSA.Text) Then
                        ' Blank rider and previous-SA boxes are written back as "0" so they pass
                        ' IsNumeric and add nothing to the total.
                        If txtTRsa.Text = "" Then txtTRsa.Text = "0"
                        If IsNumeric(txtTRsa.Text) Then
                            If txtCIRsa.Text = "" Then txtCIRsa.Text = "0"
                            If IsNumeric(txtCIRsa.Text) Then
                                If txtPPSA.Text = "" Then txtPPSA.Text = "0"
                                If IsNumeric(txtPPSA.Text) Then
                                    currentplansa = Val(txtSA.Text)
                                    ' Matched on the exact text, unlike the Val checks below. For
                                    ' these plans the base SA is zeroed, so only term rider and
                                    ' previous SA make up the sum at risk.
                                    If txtPlan.Text = "171" Or txtPlan.Text = "175" Then
                                        txtSA.Text = "0"
                                        currentplansa = 0
                                        skipStep4 = Val(txtTRsa.Text) = 0
                                    End If

                                    If skipStep4 = False Then
                                        ' Base SA multipliers are 2 for plan 88, 3 for 133, 1.5
                                        ' for 103, 160 and 168, and 1 otherwise. Example: plan 88
                                        ' with SA 100000, term rider 50000 and previous 20000
                                        ' gives 200000 + 50000 + 20000 = 270000.
                                        If Val(txtPlan.Text) = 88 Then       'Endownment Plan
                                            currentplansa *= 2
                                        Else
                                            If Val(txtPlan.Text) = 133 Then 'WLP
                                                currentplansa *= 3
                                            Else
                                                currentplansa *= If(Val(txtPlan.Text) = 103 Or Val(txtPlan.Text) = 160 Or Val(txtPlan.Text) = 168, 1.5, 1)
                                            End If
                                        End If

                                        currentplansa = currentplansa + Val(txtTRsa.Text) + Val(txtPPSA.Text)
                                        ' The Double is converted implicitly to text, and the
                                        ' shared sum at risk is read back from this box with Val.
                                        txtSumAtRisk.Text = currentplansa
                                        gbl.SelectedFemaleAge = Val(txtqagelbd.Text)
                                        gbl.SelecgtedFemaleSumAtRisk = Val(txtSumAtRisk.Text)
                                        gbl.SelectedPlanCode = txtPlan.Text
                                        gbl.SelectedPlanName = txtPlanNamex.Text
                                        ' CI and term rider SA are assigned from the raw box text,
                                        ' which passed IsNumeric above.
                                        gbl.SelectedCISA = txtCIRsa.Text
                                        gbl.SelectedTermRiderSA = txtTRsa.Text
                                        gbl.SelectedSex = ComboMF.Text
                                        gbl.SelectedPolTerm = Val(txtPolTerm.Text)
                                        gbl.SelectedPPTerm = Val(txtPPT.Text)

                                        gbl.SelectedTittle = txttitle.Text
                                        gbl.SelectedSA = txtSA.Text
                                        gbl.SelectedPreviousSA = txtPPSA.Text
                                        gbl.SelectedDOB = txtDOB.Text
                                        gbl.SelectedToday = TodayH.Text
                                        gbl.SelectedName = txtQName.Text

                                        ' Ages 18 and over go to FemaleUnderwritingII, placed 177
                                        ' pixels below this form's top and aligned to its left. A
                                        ' visible instance is closed before being shown again, and
                                        ' this form then closes. Younger ages open
                                        ' MinorLifeUnderwriting and leave this form open.
                                        If Val(txtqagelbd.Text) >= 18 Then
                                            If FemaleUnderwritingII.Visible Then
                                                FemaleUnderwritingII.Close()
                                            End If
                                            FemaleUnderwritingII.Top = Me.Top + 177
                                            FemaleUnderwritingII.Left = Me.Left
                                            FemaleUnderwritingII.Show()
                                            Me.Close()

                                        Else
                                            MinorLifeUnderwriting.Show()

                                        End If


                                    End If
                                Else
                                    MsgBox("Previous SA invalid", MsgBoxStyle.Information, gbl.strCompany)
                                    txtPPSA.Focus()

                                End If
                            Else
                                MsgBox("CIR SA invalid", MsgBoxStyle.Information, gbl.strCompany)
                                txtCIRsa.Focus()

                            End If
                        Else
                            MsgBox("Term Rider SA invalid", MsgBoxStyle.Information, gbl.strCompany)
                            txtTRsa.Focus()

                        End If
                    Else
                        MsgBox("SA Blank/invalid", MsgBoxStyle.Information, gbl.strCompany)
                        txtSA.Focus()

                    End If
                End If
            End If
        End If
        ' Runs at most once because the flag is cleared on entry.
        While skipStep4
            skipStep4 = False
            MsgBox("Plan 171 (without Term Rider) - No Medical Report Required.", MsgBoxStyle.Information, gbl.strCompany)
        End While
    End Sub
    ''' <summary>
    ''' Takes birth day, month and year, and reads today from TodayH at fixed positions, day at 1,
    ''' month at 4 and year at 7, so TodayH must be dd/mm/yyyy. A non-numeric part makes CInt throw
    ''' to the caller.
    ''' </summary>
    Public Sub CalAge(DD, MM, YYYY)
        Dim ll As String
        Dim validflagAge As Boolean = False
        ' A typed age is kept when the DOB differs from today's date written as day/month/year
        ' without zero padding. Instead, the final loop shifts the DOB year back by that age, e.g.
        ' "15/06/2024" with age 30 becomes "15/06/1994".
        If ageEnteredBit = True Then

            If Me.txtqagelbd.Text <> "" Then
                If IsNumeric(txtqagelbd.Text) Then
                    ll = txtDOB.Text
                    If ll = Now.Day & "/" & Now.Month & "/" & Now.Year Then
                        'good to go here
                    Else
                        validflagAge = True
                    End If
                End If
            End If

        End If

        If validflagAge = False Then
            Dim datePart As Integer
            Dim monthPart As Integer
            Dim yearPart As Integer
            datePart = CInt(DD)
            monthPart = CInt(MM)
            yearPart = CInt(YYYY)
            Dim cyear As Integer = 0
            Dim cmonth As Integer = 0
            Dim cday As Integer = 0
            Dim tday As Integer = 0
            Dim tmonth As Integer = 0
            Dim tyear As Integer = 0
            'current date
            cday = CInt(Mid(Me.TodayH.Text, 1, 2))
            cmonth = CInt(Mid(Me.TodayH.Text, 4, 2))
            cyear = CInt(Mid(Me.TodayH.Text, 7, 4))
            ''now calc. change of day and month
            If cday < datePart Then
                cday = cday + 30
                cmonth = cmonth - 1
            End If
            tday = cday - datePart
            If cmonth < monthPart Then
                cmonth = cmonth + 12
                cyear = cyear - 1
            End If
            tmonth = cmonth - monthPart
            tyear = cyear - yearPart
            'now want to check for months whether calculate from date of birth or account just YRS
            If tmonth > 5 Then
                'so now  as the month exceeds 5 we can take the year to be + 1
                tyear = tyear + 1
            End If
            Me.txtqagelbd.Text = tyear.ToString

        End If

        While validflagAge
            validflagAge = False
            txtDOB.Text = Mid(txtDOB.Text, 1, 2) & "/" & Mid(txtDOB.Text, 4, 2) & "/" & (Val(Mid(txtDOB.Text, 7, 4)) - Val(txtqagelbd.Text)).ToString
            ageEnteredBit = False
        End While
    End Sub
    ''' <summary>
    ''' Clears ageEnteredBit first so CalAge always computes the age from the DOB. Val turns a
    ''' missing or non-numeric part into 0, and any exception from CalAge is swallowed.
    ''' </summary>
    Private Sub txtDOB_Leave(sender As System.Object, e As System.EventArgs) Handles txtDOB.Leave
        Try
            ageEnteredBit = False
            dobLength = 0
            Dim varDD As Integer = Val(Mid(txtDOB.Text, 1, 2))
            Dim varMM As Integer = Val(Mid(txtDOB.Text, 4, 2))
            Dim varYYYY As Integer = Val(Mid(txtDOB.Text, 7, 4))
            CalAge(varDD, varMM, varYYYY)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rejects any character that is neither a digit nor a control key such as backspace. The flag
    ''' is set even for rejected keys.
    ''' </summary>
    Private Sub txtqagelbd_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtqagelbd.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        End If
        ageEnteredBit = True
    End Sub
    ''' <summary>
    ''' Only a typed age produces a DOB: today's day and month with year set to today's year minus
    ''' the age. For example, today 05/11/2024 with age 40 gives "5/11/1984", since the parts come
    ''' from Integer.ToString without leading zeros.
    ''' </summary>
    Private Sub txtqagelbd_Leave(sender As Object, e As System.EventArgs) Handles txtqagelbd.Leave
        Dim invalidFlag As Boolean = False
        Try
            If txtqagelbd.Text = "" Or ageEnteredBit = False Then
                invalidFlag = True
            Else
                If ageEnteredBit Then
                    ' Cleared so leaving the box again without typing keeps the derived DOB.
                    ageEnteredBit = False
                    Dim valyyyy As Integer = 0
                    Dim valmm As Integer = 0
                    Dim valdd As Integer = 0
                    valdd = CInt(Mid(TodayH.Text, 1, 2))
                    valmm = CInt(Mid(TodayH.Text, 4, 2))
                    valyyyy = CInt(Mid(TodayH.Text, 7, 4))
                    ''now figure out how old one is
                    Dim sumvalue As String = String.Empty
                    sumvalue = Val(valyyyy) - Val(txtqagelbd.Text)
                    Dim sumvalue2 As String() = {valdd.ToString, "/", valmm.ToString, "/", sumvalue}
                    sumvalue = String.Concat(sumvalue2)

                    txtDOB.Text = sumvalue

                End If
            End If
        Catch ex As Exception
        End Try
        invalidFlag = False
    End Sub
    Private Sub FillAutoComplete()
    End Sub

    ''' <summary>
    ''' Capitalises the first letter, the letter after the first space or period, and the letter
    ''' after the next one, so "ram kumar sharma" becomes "Ram Kumar Sharma". The first separator is
    ''' always rewritten as a space. A separator as the last character makes Substring throw, and
    ''' the name stays unchanged.
    ''' </summary>
    Private Sub txtQName_Leave(sender As System.Object, e As System.EventArgs) Handles txtQName.Leave
        Dim firstName, lastName As String
        lastName = Nothing
        firstName = Nothing
        Dim MiddleName As String = Nothing
        Dim OldNameLength As Integer
        Dim chcount As Integer
        Dim i As Integer
        Dim k As Integer
        FillAutoComplete()

        Try
            If txtQName.Text <> "" Then
                chcount = 0
                Dim oldname As String = txtQName.Text
                OldNameLength = txtQName.Text.Length
                If OldNameLength > 0 Then
                    ' MiddleName holds the capitalised first letter of the whole entry.
                    MiddleName = txtQName.Text.Substring(0, 1).ToUpper

                End If
                'now that we have got the first character....we can generate the rest of the name
                For i = 1 To OldNameLength - 1
                    ' i stops at the first separator, 3 for "ram kumar sharma", giving firstName
                    ' "K".
                    If txtQName.Text.Substring(i, 1) <> " " And txtQName.Text.Substring(i, 1) <> "." Then
                        Continue For
                    Else
                        firstName = txtQName.Text.Substring(i + 1, 1).ToUpper
                        chcount += 1
                        Exit For
                    End If

                Next
                ' With no separator, only the first letter is capitalised.
                If chcount <> 1 Then
                    txtQName.Text = MiddleName + oldname.Substring(1, oldname.Length - 1)
                Else
                    ' Rebuilds the text as "Ram Kumar sharma": the first word, a space, the
                    ' capital, then the remaining 16 - (3 + 2) = 11 characters from index 5.
                    Dim namex As String = MiddleName + oldname.Substring(1, i - 1) + " " + firstName + (oldname.Substring(i + 2, OldNameLength - ((MiddleName + oldname.Substring(1, i - 1)).Length + 2)))
                    ' Searches after the first separator; in the example k stops at 9 and lastName
                    ' becomes "S".
                    For k = i + 1 To namex.Length - 1
                        If namex.Substring(k, 1) <> " " And namex.Substring(k, 1) <> "." Then
                            Continue For
                        Else
                            lastName = namex.Substring(k + 1, 1).ToUpper
                            chcount += 1
                            Exit For
                        End If

                    Next
                    If chcount = 1 Then
                        ' If no second separator is found the loop leaves k at namex.Length, so
                        ' the whole rebuilt name is kept.
                        txtQName.Text = namex.Substring(0, k)
                    ElseIf chcount = 2 Then
                        ' Joins "Ram Kumar", a space, "S" and the remainder from index 11,
                        ' "harma". Words after the third keep their case.
                        txtQName.Text = (namex.Substring(0, k)) & " " & lastName & (namex.Substring(namex.Substring(0, k + 2).Length, namex.Length - namex.Substring(0, k + 2).Length))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub btnNEXT_Click(sender As System.Object, e As System.EventArgs) Handles btnNEXT.Click

    End Sub
End Class
