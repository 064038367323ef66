' Validates the policy entry form for the plan code chosen in cmbPlanCode and passes the keyed
' values to that plan's calculation routine. CalwithoutMaster2 walks a fixed chain of plan-code
' tests. Each matching group clears the shared DataErrorBit, runs a validator and copies the
' outcome into its own local flag. When that flag is clean, the group turns FUPdate and DOCdate
' into the shared strings xFUP (mm/yyyy) and xDOC (dd/mm/yyyy) and calls a docalculations routine.
' Each later test sits inside a check that the previous group's flag is still False, so a failed
' validation ends the chain; plans 805, 806, 808 and 809 also check DOBdate and txtModalPremium
' before CalEntryAge805, and a final pass over the flags shows modal premium messages and clears
' DataErrorBit.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Management
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing; its results are the validator and calculation calls it makes and the shared
    ''' values it writes: xFUP, xDOC, DataErrorBit and, for plans 805, 806, 808 and 809, the date
    ''' parts ending in 805. Plan codes are compared as exact text, so only the spellings listed in
    ''' each test match. For example, "5", "05" and "005" reach the first group, but " 5" with a
    ''' leading space reaches none. A code that matches no test leaves every flag False and calls
    ''' nothing.
    ''' </summary>
    Private Sub CalwithoutMaster2()
        ' Holds the modal premium check for plans 805 and 806, not a validator result. When True
        ' it stops the 808 and 809 tests, and the clean-up pass then shows "Modal Premium
        ' invalid." and moves focus to txtModalPremium.
        Dim ErrorBit As Boolean = False
        Dim ErrorBit8 As Boolean = False
        Dim ErrorBit005 As Boolean = False
        Dim ErrorBit14 As Boolean = False
        ' Flag names do not follow the plans whose results they hold. ErrorBit48 receives the
        ' validation result of the first plan 102 branch, so read each flag by the branch that
        ' assigns it rather than by its name.
        Dim ErrorBit48 As Boolean = False
        ' Becomes True as soon as the first plan 102 branch is entered. It is the only thing that
        ' keeps the second plan 102 test further down from running as well.
        Dim Done102 As Boolean = False
        ' Receives plan 48's validation result. Plans 88 and 89 keep theirs in ErrorBit165.
        Dim ErrorBit88 As Boolean = False
        ' Receives the result for plans 88 and 89. Plan 165 uses Err165 instead.
        Dim ErrorBit165 As Boolean = False
        ' Receives plan 179's validation result, which then gates the plan 174 test.
        Dim ErrorBit103 As Boolean = False
        ' Receives the result of the second plan 102 branch, which gates the plan 103 test.
        Dim ErrorBit106 As Boolean = False
        ' Receives plan 103's validation result.
        Dim ErrorBit149 As Boolean = False
        ' Receives plan 149's result and, when True, stops the 805 and 806 test. Plans 805 and 806
        ' keep their own validator result only in DataErrorBit and report failure through
        ' InvalidDataKeyedIn.
        Dim ErrorBit805_806 As Boolean = False
        ' Receives the result for plans 106, 107 and 108. Plans 123 to 126 store theirs in
        ' Err123To126.
        Dim ErrorBit123_124_125_126 As Boolean = False 'Latest Business-Sales Plus Single
        ' Receives the validation result for plans 154, 155, 156 and 157.
        Dim Err154_155_156_157 As Boolean = False 'Latest Business-Sales Plus Single
        Dim Err133 As Boolean = False 'Latest Business-Sales Plus Single
        Dim Err165 As Boolean = False
        ' Receives plan 174's result, even though that plan is validated with ValidateFields179.
        Dim Err174 As Boolean = False
        ' Plan 178 splits by mode. Err178 takes the result when ComboMode does not start with "S",
        ' and Err178S takes it when it does. Both must be False for the chain to go on to plan
        ' 179.
        Dim Err178 As Boolean = False
        Dim Err178S As Boolean = False
        Dim Err75_93 As Boolean = False
        Dim Err123To126 As Boolean = False
        ' Marks bad input found in the 805 to 809 section or by the premium checks. Within this
        ' method it gates the 808 and 809 tests, and it is set back to False just before the
        ' method ends.
        Dim InvalidDataKeyedIn As Boolean = False
        ' Modal premium check for plan 809. It is evaluated only after that plan's date of birth
        ' has passed.
        Dim Err809Pt As Boolean = False
        ' Modal premium check for plan 808. It is evaluated only after the date of birth has
        ' passed, and it gates the plan 809 test.
        Dim Err808Pt As Boolean = False
        ' The first group stands outside the chain. If its validation fails, ErrorBit005 skips
        ' every later test. If it succeeds, the later tests still run but none of them can match a
        ' plan 005 code.
        If cmbPlanCode.Text = "5" Or cmbPlanCode.Text = "05" Or cmbPlanCode.Text = "005" Then
            ' Clearing DataErrorBit first means the value copied after the call reflects this
            ' validation alone and not a value left by an earlier call.
            DataErrorBit = False
            Call ValidateFields005()
            ' A local copy is needed because DataErrorBit is shared and reset by every later
            ' group. The local flag keeps this group's outcome for the gating test below and for
            ' the clean-up pass at the end.
            ErrorBit005 = DataErrorBit
            If ErrorBit005 = False Then
                Dim DOCdd As String = ""
                Dim DOCmm As String = ""
                ' Takes characters 4 and 5 of FUPdate, which is the month in dd/mm/yyyy text;
                ' "15/06/2021" gives "06". Positions are fixed, so the field is read correctly
                ' only when day and month both have two digits.
                DOCmm = Mid(FUPdate.Text, 4, 2)
                ' Padding acts only when the text ends early. "15/6" gives "6", which becomes
                ' "06", and a field of three characters or fewer gives "", which becomes "0". Text
                ' such as "5/6/2021" is not changed here, because Mid then returns "6/".
                If DOCmm.Length < 2 Then
                    DOCmm = "0" + DOCmm
                End If
                ' Keeps only the month and year of FUPdate and drops the day; "15/06/2021" yields
                ' "06/2021". If the field has fewer than seven characters, the year part is empty;
                ' "15/06" yields "06/".
                xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)

                ' Characters 1 and 2 of DOCdate hold the day, padded the same way as the month
                ' when the field is shorter than two characters.
                DOCdd = Mid(DOCdate.Text, 1, 2)
                If DOCdd.Length < 2 Then
                    DOCdd = "0" + DOCdd
                End If

                ' DOCmm is reused here for DOCdate's month. This works only because xFUP has
                ' already been built; moving the xFUP line below this point would put the DOCdate
                ' month into xFUP.
                DOCmm = Mid(DOCdate.Text, 4, 2)
                If DOCmm.Length < 2 Then
                    DOCmm = "0" + DOCmm
                End If
                ' Rebuilds the commencement text as dd/mm/yyyy from the padded parts. For example,
                ' DOCdate "03/09/2018" gives DOCdd "03", DOCmm "09" and xDOC "03/09/2018". The
                ' result is stored in the shared xDOC, which later groups also overwrite.
                xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                ' Passes the form's raw text for policy number, plan, term, premium-paying term,
                ' SA and mode, plus the two built dates. It also passes CInt(agein102()): CInt
                ' rounds a fractional value to the nearest integer, with halves going to even, and
                ' throws if the value cannot be converted.
                docalculations05(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP, CInt(agein102()))
            End If
        End If

        ' Everything below runs only when the plan 005 group did not fail.
        If ErrorBit005 = False Then
            If cmbPlanCode.Text = "8" Or cmbPlanCode.Text = "08" Or cmbPlanCode.Text = "008" Then
                DataErrorBit = False
                ' Plan 008 has its own validator, ValidateFields008, rather than the shared
                ' ValidateFields14.
                Call ValidateFields008()
                ErrorBit8 = DataErrorBit
                If ErrorBit8 = False Then
                    Dim DOCdd As String = ""
                    Dim DOCmm As String = ""
                    ' Builds the same xFUP and xDOC strings as the plan 005 group, from the same
                    ' fixed character positions.
                    DOCmm = Mid(FUPdate.Text, 4, 2)
                    If DOCmm.Length < 2 Then
                        DOCmm = "0" + DOCmm
                    End If
                    xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)

                    DOCdd = Mid(DOCdate.Text, 1, 2)
                    If DOCdd.Length < 2 Then
                        DOCdd = "0" + DOCdd
                    End If

                    DOCmm = Mid(DOCdate.Text, 4, 2)
                    If DOCmm.Length < 2 Then
                        DOCmm = "0" + DOCmm
                    End If
                    xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                    ' Like plan 005, this passes CInt(agein102()) as the last argument. These are
                    ' the only two calculation calls in this method that pass an age.
                    docalculations08(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP, CInt(agein102()))
                End If
            End If

            If ErrorBit8 = False Then
                ' Plans 14, 90 and 91 share ValidateFields14 and docalculations14.
                ' ValidateFields14 is also reused by most later groups; only 005, 008, 48, 165,
                ' 178, 179 and 174 call a different validator.
                If cmbPlanCode.Text = "14" Or cmbPlanCode.Text = "014" Or cmbPlanCode.Text = "90" Or cmbPlanCode.Text = "090" Or cmbPlanCode.Text = "91" Or cmbPlanCode.Text = "091" Then
                    DataErrorBit = False
                    Call ValidateFields14()
                    ErrorBit14 = DataErrorBit
                    If ErrorBit14 = False Then
                        Dim DOCdd As String = ""
                        Dim DOCmm As String = ""
                        DOCmm = Mid(FUPdate.Text, 4, 2)
                        If DOCmm.Length < 2 Then
                            DOCmm = "0" + DOCmm
                        End If
                        xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)

                        DOCdd = Mid(DOCdate.Text, 1, 2)
                        If DOCdd.Length < 2 Then
                            DOCdd = "0" + DOCdd
                        End If
                        DOCmm = Mid(DOCdate.Text, 4, 2)
                        If DOCmm.Length < 2 Then
                            DOCmm = "0" + DOCmm
                        End If
                        xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                        ' Unlike plans 005 and 008, this calculation receives no age argument; it
                        ' gets only the keyed texts and the two built dates.
                        docalculations14(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                    End If
                End If
                'Milestone Policy
                If ErrorBit14 = False Then
                    ' Plan 102 is tested again further down the chain. That later branch is
                    ' skipped once this branch has run, so this result is the one that stands.
                    If cmbPlanCode.Text = "102" Then
                        ' Set before validation, so the later plan 102 test is skipped whether
                        ' this branch succeeds or fails. A failure also stops the rest of the
                        ' chain through ErrorBit48.
                        Done102 = True
                        DataErrorBit = False
                        ' Plan 102 is validated with ValidateFields14, and its result is kept in
                        ' ErrorBit48 rather than in a flag named for plan 102.
                        Call ValidateFields14()
                        ErrorBit48 = DataErrorBit
                        ' Both date strings are built before the mode is examined, so xDOC and
                        ' xFUP are ready for either calculation below.
                        If ErrorBit48 = False Then
                            Dim DOCdd As String = ""
                            Dim DOCmm As String = ""
                            DOCmm = Mid(FUPdate.Text, 4, 2)
                            If DOCmm.Length < 2 Then
                                DOCmm = "0" + DOCmm
                            End If
                            xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)

                            DOCdd = Mid(DOCdate.Text, 1, 2)
                            If DOCdd.Length < 2 Then
                                DOCdd = "0" + DOCdd
                            End If
                            DOCmm = Mid(DOCdate.Text, 4, 2)
                            If DOCmm.Length < 2 Then
                                DOCmm = "0" + DOCmm
                            End If
                            xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)

                            ' Tests only the first character of ComboMode, and the test is
                            ' case-sensitive. A mode starting with "S" takes docalculations48S; a
                            ' lower-case "s" or an empty mode goes to the else branch.
                            If Mid(ComboMode.Text, 1, 1) = "S" Then
                                ' Rebuilds the same strings from the same fields, so the xDOC and
                                ' xFUP passed to docalculations48S equal those built just above.
                                DOCmm = Mid(FUPdate.Text, 4, 2)
                                If DOCmm.Length < 2 Then
                                    DOCmm = "0" + DOCmm
                                End If
                                xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)

                                DOCdd = Mid(DOCdate.Text, 1, 2)
                                If DOCdd.Length < 2 Then
                                    DOCdd = "0" + DOCdd
                                End If
                                DOCmm = Mid(DOCdate.Text, 4, 2)
                                If DOCmm.Length < 2 Then
                                    DOCmm = "0" + DOCmm
                                End If
                                xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                ' Plan 102 in "S" mode is calculated by the same routine that plan
                                ' 48 uses when its premium-paying term is 1.
                                docalculations48S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)

                            Else
                                ' Plan 102 in any mode not starting with "S" is calculated with
                                ' the plan 14 routine, docalculations14.
                                docalculations14(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                            End If
                        End If
                    End If

                    ' Reached when the plan 102 branch did not run or did not fail.
                    If ErrorBit48 = False Then
                        If cmbPlanCode.Text = "48" Or cmbPlanCode.Text = "048" Then
                            DataErrorBit = False
                            ' Plan 48 has its own validator, ValidateFields48, and its result goes
                            ' into ErrorBit88.
                            Call ValidateFields48()
                            ErrorBit88 = DataErrorBit
                            If ErrorBit88 = False Then
                                ' Val reads the leading number of the premium-paying term. "1" and
                                ' "01" give 1 and take the else branch to docalculations48S. "10"
                                ' gives 10, and an empty box gives 0, so both go to
                                ' docalculations88.
                                If Val(cmbPPT.Text) <> 1 Then
                                    Dim DOCdd As String = ""
                                    Dim DOCmm As String = ""
                                    DOCmm = Mid(FUPdate.Text, 4, 2)
                                    If DOCmm.Length < 2 Then
                                        DOCmm = "0" + DOCmm
                                    End If
                                    xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)

                                    DOCdd = Mid(DOCdate.Text, 1, 2)
                                    If DOCdd.Length < 2 Then
                                        DOCdd = "0" + DOCdd
                                    End If
                                    DOCmm = Mid(DOCdate.Text, 4, 2)
                                    If DOCmm.Length < 2 Then
                                        DOCmm = "0" + DOCmm
                                    End If
                                    xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                    ' A premium-paying term other than 1 is calculated by
                                    ' docalculations88, the same routine that plans 88 and 89 use.
                                    docalculations88(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                Else
                                    ' The else branch builds identical date strings; only the
                                    ' calculation routine called afterwards differs.
                                    Dim DOCdd As String = ""
                                    Dim DOCmm As String = ""
                                    DOCmm = Mid(FUPdate.Text, 4, 2)
                                    If DOCmm.Length < 2 Then
                                        DOCmm = "0" + DOCmm
                                    End If
                                    xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                    DOCdd = Mid(DOCdate.Text, 1, 2)
                                    If DOCdd.Length < 2 Then
                                        DOCdd = "0" + DOCdd
                                    End If
                                    DOCmm = Mid(DOCdate.Text, 4, 2)
                                    If DOCmm.Length < 2 Then
                                        DOCmm = "0" + DOCmm
                                    End If
                                    xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                    ' A premium-paying term of 1 uses docalculations48S, as plan
                                    ' 102 does in "S" mode.
                                    docalculations48S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                End If
                            End If
                        End If
                        If ErrorBit88 = False Then
                            ' Plans 88 and 89 use the shared ValidateFields14 but the plan 48
                            ' multi-pay calculation, docalculations88. Their result is stored in
                            ' ErrorBit165.
                            If cmbPlanCode.Text = "88" Or cmbPlanCode.Text = "088" Or cmbPlanCode.Text = "89" Or cmbPlanCode.Text = "089" Then
                                DataErrorBit = False
                                Call ValidateFields14()
                                ErrorBit165 = DataErrorBit
                                If ErrorBit165 = False Then
                                    Dim DOCdd As String = ""
                                    Dim DOCmm As String = ""
                                    DOCmm = Mid(FUPdate.Text, 4, 2)
                                    If DOCmm.Length < 2 Then
                                        DOCmm = "0" + DOCmm
                                    End If
                                    xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                    DOCdd = Mid(DOCdate.Text, 1, 2)
                                    If DOCdd.Length < 2 Then
                                        DOCdd = "0" + DOCdd
                                    End If
                                    DOCmm = Mid(DOCdate.Text, 4, 2)
                                    If DOCmm.Length < 2 Then
                                        DOCmm = "0" + DOCmm
                                    End If
                                    xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                    ' The plan 88 calculation receives the same eight arguments
                                    ' here as in the plan 48 branch.
                                    docalculations88(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                End If
                            End If
                            If ErrorBit165 = False Then
                                ' Plan 133 matches only the exact text "133"; no zero-padded
                                ' spellings are tested from here on.
                                If cmbPlanCode.Text = "133" Then
                                    DataErrorBit = False
                                    ' Validated with ValidateFields14, and the result is kept in
                                    ' Err133.
                                    Call ValidateFields14()
                                    Err133 = DataErrorBit
                                    If Err133 = False Then
                                        Dim DOCdd As String = ""
                                        Dim DOCmm As String = ""
                                        DOCmm = Mid(FUPdate.Text, 4, 2)
                                        If DOCmm.Length < 2 Then
                                            DOCmm = "0" + DOCmm
                                        End If
                                        xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                        DOCdd = Mid(DOCdate.Text, 1, 2)
                                        If DOCdd.Length < 2 Then
                                            DOCdd = "0" + DOCdd
                                        End If
                                        DOCmm = Mid(DOCdate.Text, 4, 2)
                                        If DOCmm.Length < 2 Then
                                            DOCmm = "0" + DOCmm
                                        End If
                                        xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                        ' Plan 133 has its own calculation routine but follows the
                                        ' same argument list as the other ValidateFields14 plans.
                                        docalculations133(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                    End If
                                End If
                                If Err133 = False Then
                                    If cmbPlanCode.Text = "165" Then
                                        DataErrorBit = False
                                        ' Plan 165 has its own validator, ValidateFields165, and
                                        ' is the only group that also uses the date of birth.
                                        Call ValidateFields165()
                                        Err165 = DataErrorBit
                                        If Err165 = False Then
                                            Dim DOCdd As String = ""
                                            Dim DOCmm As String = ""
                                            ' xDOB is later built from DOBdate by the same fixed
                                            ' positions, dd/mm/yyyy, but with no zero padding. For
                                            ' example, "05/11/1980" stays "05/11/1980", while a
                                            ' field ending early would give empty parts. It is
                                            ' passed only to docalculations165.
                                            Dim xDOB As String
                                            DOCmm = Mid(FUPdate.Text, 4, 2)
                                            If DOCmm.Length < 2 Then
                                                DOCmm = "0" + DOCmm
                                            End If

                                            ' At this point xFUP holds only mm/yyyy, as in the
                                            ' other groups; the next steps extend it.
                                            xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)

                                            DOCdd = Mid(DOCdate.Text, 1, 2)
                                            If DOCdd.Length < 2 Then
                                                DOCdd = "0" + DOCdd
                                            End If
                                            DOCmm = Mid(DOCdate.Text, 4, 2)
                                            If DOCmm.Length < 2 Then
                                                DOCmm = "0" + DOCmm
                                            End If
                                            ' Only this group passes a full date as xFUP: the day
                                            ' of DOCdate is put in front of FUPdate's month and
                                            ' year. For example, DOCdate "12/03/2015" and FUPdate
                                            ' "20/07/2022" give "07/2022" first and then
                                            ' "12/07/2022".
                                            xFUP = DOCdd + "/" + xFUP
                                            ' xDOC is built as in every other group; the padded
                                            ' DOCdd has already been used for xFUP on the line
                                            ' above.
                                            xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)

                                            'Added Latest Business in branch file
                                            'Milestone Sales Plus Single
                                            'Date Of Birth

                                            xDOB = Mid(DOBdate.Text, 1, 2) + "/" + Mid(DOBdate.Text, 4, 2) + "/" + Mid(DOBdate.Text, 7, 4)
                                            'Part code changes-computerization
                                            docalculations165(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP, xDOB)

                                        End If
                                    End If
                                    If Err165 = False Then
                                        ' Plans 154 to 157 share one validator, ValidateFields14,
                                        ' and one calculation routine. Their result goes into
                                        ' Err154_155_156_157.
                                        If cmbPlanCode.Text = "154" Or cmbPlanCode.Text = "155" Or cmbPlanCode.Text = "156" Or cmbPlanCode.Text = "157" Then
                                            DataErrorBit = False
                                            Call ValidateFields14()
                                            Err154_155_156_157 = DataErrorBit
                                            If Err154_155_156_157 = False Then
                                                Dim DOCdd As String = ""
                                                Dim DOCmm As String = ""
                                                DOCmm = Mid(FUPdate.Text, 4, 2)
                                                If DOCmm.Length < 2 Then
                                                    DOCmm = "0" + DOCmm
                                                End If
                                                xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                DOCdd = Mid(DOCdate.Text, 1, 2)
                                                If DOCdd.Length < 2 Then
                                                    DOCdd = "0" + DOCdd
                                                End If
                                                DOCmm = Mid(DOCdate.Text, 4, 2)
                                                If DOCmm.Length < 2 Then
                                                    DOCmm = "0" + DOCmm
                                                End If
                                                xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                ' The calculation receives the plan code, so it can
                                                ' tell the four plans apart.
                                                docalculations154_155_156_157(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)


                                            End If
                                        End If
                                        If Err154_155_156_157 = False Then
                                            ' Plan 178 splits by mode. Both halves call
                                            ' ValidateFields178, but they store the result in
                                            ' different flags and call different calculation
                                            ' routines.
                                            If cmbPlanCode.Text = "178" Then
                                                ' The same case-sensitive first-letter test as plan
                                                ' 102: only a mode starting with upper-case "S"
                                                ' takes the docalculations178S path.
                                                If Mid(ComboMode.Text, 1, 1) = "S" Then
                                                    DataErrorBit = False
                                                    Call ValidateFields178()
                                                    Err178S = DataErrorBit
                                                    If Err178S = False Then
                                                        Dim DOCdd As String = ""
                                                        Dim DOCmm As String = ""
                                                        DOCmm = Mid(FUPdate.Text, 4, 2)
                                                        If DOCmm.Length < 2 Then
                                                            DOCmm = "0" + DOCmm
                                                        End If
                                                        xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                        DOCdd = Mid(DOCdate.Text, 1, 2)
                                                        If DOCdd.Length < 2 Then
                                                            DOCdd = "0" + DOCdd
                                                        End If
                                                        DOCmm = Mid(DOCdate.Text, 4, 2)
                                                        If DOCmm.Length < 2 Then
                                                            DOCmm = "0" + DOCmm
                                                        End If
                                                        xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                        ' The "S" path differs from the other mode only in
                                                        ' the routine called; the date strings are built
                                                        ' identically.
                                                        docalculations178S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)

                                                    End If

                                                Else
                                                    ' Any other mode, including an empty one, is
                                                    ' validated here, and the result goes into Err178.
                                                    DataErrorBit = False
                                                    Call ValidateFields178()
                                                    Err178 = DataErrorBit

                                                    If Err178 = False Then
                                                        Dim DOCdd As String = ""
                                                        Dim DOCmm As String = ""
                                                        DOCmm = Mid(FUPdate.Text, 4, 2)
                                                        If DOCmm.Length < 2 Then
                                                            DOCmm = "0" + DOCmm
                                                        End If
                                                        xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                        DOCdd = Mid(DOCdate.Text, 1, 2)
                                                        If DOCdd.Length < 2 Then
                                                            DOCdd = "0" + DOCdd
                                                        End If
                                                        DOCmm = Mid(DOCdate.Text, 4, 2)
                                                        If DOCmm.Length < 2 Then
                                                            DOCmm = "0" + DOCmm
                                                        End If
                                                        xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)


                                                        ' The non-"S" modes are calculated with
                                                        ' docalculations178.
                                                        docalculations178(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)

                                                    End If

                                                End If


                                            End If


                                            ' Both plan 178 flags are checked because either half
                                            ' may have run. Only one of them can be True in a
                                            ' call, since the mode test picks a single half.
                                            If Err178 = False Then

                                                If Err178S = False Then
                                                    ' Plan 179 first makes Label16 and cmbLA179 visible
                                                    ' and refills cmbLA179's list, then validates and
                                                    ' calculates.
                                                    If cmbPlanCode.Text = "179" Then
                                                        Label16.Visible = True
                                                        cmbLA179.Visible = True
                                                        ' Clearing first keeps the list from gaining
                                                        ' duplicate items when this method runs again for
                                                        ' the same form.
                                                        cmbLA179.Items.Clear()
                                                        If cmbPlanCode.Text = "179" Then
                                                            ' At most one item is added, chosen by the exact
                                                            ' text of cmbPolTerm. Only the terms "12", "15" and
                                                            ' "20" add an entry here.
                                                            If cmbPolTerm.Text = "12" Then
                                                                cmbLA179.Items.Add("275")
                                                            End If
                                                            If cmbPolTerm.Text = "15" Then
                                                                cmbLA179.Items.Add("325")
                                                            End If
                                                            If cmbPolTerm.Text = "20" Then
                                                                cmbLA179.Items.Add("425")
                                                            End If
                                                            ' A blank entry is always appended. Term "15"
                                                            ' therefore gives the items "325" and "", and a term
                                                            ' such as "10" gives only "".
                                                            cmbLA179.Items.Add("")
                                                        End If

                                                        DataErrorBit = False
                                                        ' Plan 179 is validated after the list has been
                                                        ' rebuilt, and its result goes into ErrorBit103.
                                                        Call ValidateFields179()
                                                        ErrorBit103 = DataErrorBit
                                                        If ErrorBit103 = False Then

                                                            Dim DOCdd As String = ""
                                                            Dim DOCmm As String = ""
                                                            DOCmm = Mid(FUPdate.Text, 4, 2)
                                                            If DOCmm.Length < 2 Then
                                                                DOCmm = "0" + DOCmm
                                                            End If
                                                            xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                            DOCdd = Mid(DOCdate.Text, 1, 2)
                                                            If DOCdd.Length < 2 Then
                                                                DOCdd = "0" + DOCdd
                                                            End If
                                                            DOCmm = Mid(DOCdate.Text, 4, 2)
                                                            If DOCmm.Length < 2 Then
                                                                DOCmm = "0" + DOCmm
                                                            End If
                                                            ' The date strings are built as elsewhere; the plan
                                                            ' 179 call after this point adds
                                                            ' txtModalPremium.Text as a ninth argument.
                                                            xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)

                                                            'Part Code Changes-Computerization
                                                            docalculations179(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP, txtModalPremium.Text)
                                                        End If
                                                    End If

                                                    If ErrorBit103 = False Then
                                                        ' Plan 174 shows the same label and combo box as
                                                        ' plan 179 and is also validated with
                                                        ' ValidateFields179.
                                                        If cmbPlanCode.Text = "174" Then
                                                            Label16.Visible = True
                                                            cmbLA179.Visible = True
                                                            cmbLA179.Items.Clear()
                                                            ' Assigning the integer 0 to the Text property is
                                                            ' converted to the text "0". After the clear on the
                                                            ' line above, the box shows "0" and has no list
                                                            ' items.
                                                            cmbLA179.Text = 0
                                                            DataErrorBit = False
                                                            Call ValidateFields179()
                                                            ' Plan 174's result goes into Err174, which gates
                                                            ' the plan 75 and 93 test.
                                                            Err174 = DataErrorBit
                                                            If Err174 = False Then
                                                                Dim DOCdd As String = ""
                                                                Dim DOCmm As String = ""
                                                                DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                If DOCmm.Length < 2 Then
                                                                    DOCmm = "0" + DOCmm
                                                                End If
                                                                xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                If DOCdd.Length < 2 Then
                                                                    DOCdd = "0" + DOCdd
                                                                End If
                                                                DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                If DOCmm.Length < 2 Then
                                                                    DOCmm = "0" + DOCmm
                                                                End If
                                                                xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)

                                                                ' Like plan 179, this call passes
                                                                ' txtModalPremium.Text as its last argument.
                                                                docalculations174(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP, txtModalPremium.Text)

                                                            End If
                                                        End If

                                                        If Err174 = False Then
                                                            ' Plans 75 and 93, with or without a leading zero,
                                                            ' share ValidateFields14 and docalculations75. Their
                                                            ' result is kept in Err75_93.
                                                            If cmbPlanCode.Text = "75" Or cmbPlanCode.Text = "075" Or cmbPlanCode.Text = "93" Or cmbPlanCode.Text = "093" Then
                                                                DataErrorBit = False
                                                                Call ValidateFields14()
                                                                Err75_93 = DataErrorBit
                                                                If Err75_93 = False Then
                                                                    Dim DOCdd As String = ""
                                                                    Dim DOCmm As String = ""
                                                                    DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                    If DOCmm.Length < 2 Then
                                                                        DOCmm = "0" + DOCmm
                                                                    End If
                                                                    xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                    DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                    If DOCdd.Length < 2 Then
                                                                        DOCdd = "0" + DOCdd
                                                                    End If
                                                                    DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                    If DOCmm.Length < 2 Then
                                                                        DOCmm = "0" + DOCmm
                                                                    End If
                                                                    xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                                    ' Both plans use the plan 75 routine; the plan code
                                                                    ' argument is the only difference between them.
                                                                    docalculations75(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                                End If
                                                            End If

                                                            ' Gates the second plan 102 test and all plans after
                                                            ' it in the chain.
                                                            If Err75_93 = False Then
                                                                ' This branch is skipped for plan 102 when the
                                                                ' earlier plan-102 branch has already run, so that
                                                                ' result is not replaced here.
                                                                If cmbPlanCode.Text = "102" And Done102 = False Then
                                                                    DataErrorBit = False
                                                                    Call ValidateFields14()
                                                                    ErrorBit106 = DataErrorBit
                                                                    If ErrorBit106 = False Then
                                                                        ' Val treats an empty box or "0" the same as "1", so
                                                                        ' every premium-paying term of 1 or less takes the
                                                                        ' docalculations48S path.
                                                                        If Val(cmbPPT.Text) <= 1 Then
                                                                            ' On this path xDOC and xFUP are passed as they
                                                                            ' already stand in the shared fields; they are not
                                                                            ' rebuilt first.
                                                                            docalculations48S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                                        Else
                                                                            Dim DOCdd As String = ""
                                                                            Dim DOCmm As String = ""
                                                                            DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                            If DOCmm.Length < 2 Then
                                                                                DOCmm = "0" + DOCmm
                                                                            End If
                                                                            xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                            DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                            If DOCdd.Length < 2 Then
                                                                                DOCdd = "0" + DOCdd
                                                                            End If
                                                                            DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                            If DOCmm.Length < 2 Then
                                                                                DOCmm = "0" + DOCmm
                                                                            End If
                                                                            xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                                            ' Terms above 1 rebuild the date strings and use
                                                                            ' docalculations14.
                                                                            docalculations14(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                                        End If
                                                                    End If
                                                                End If

                                                                If ErrorBit106 = False Then
                                                                    ' Plan 103 is validated with ValidateFields14, and
                                                                    ' its result goes into ErrorBit149.
                                                                    If cmbPlanCode.Text = "103" Then
                                                                        DataErrorBit = False
                                                                        Call ValidateFields14()
                                                                        ErrorBit149 = DataErrorBit
                                                                        If ErrorBit149 = False Then
                                                                            Dim DOCdd As String = ""
                                                                            Dim DOCmm As String = ""
                                                                            DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                            If DOCmm.Length < 2 Then
                                                                                DOCmm = "0" + DOCmm
                                                                            End If
                                                                            xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                            DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                            If DOCdd.Length < 2 Then
                                                                                DOCdd = "0" + DOCdd
                                                                            End If
                                                                            DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                            If DOCmm.Length < 2 Then
                                                                                DOCmm = "0" + DOCmm
                                                                            End If
                                                                            xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)

                                                                            ' Plan 103 has its own calculation routine, called
                                                                            ' with the standard eight arguments.
                                                                            docalculations103(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                                        End If
                                                                    End If

                                                                    If ErrorBit149 = False Then
                                                                        ' Plans 106, 107 and 108 share docalculations106.
                                                                        ' Their result goes into ErrorBit123_124_125_126,
                                                                        ' despite that flag's name.
                                                                        If cmbPlanCode.Text = "106" Or cmbPlanCode.Text = "107" Or cmbPlanCode.Text = "108" Then
                                                                            DataErrorBit = False
                                                                            Call ValidateFields14()
                                                                            ErrorBit123_124_125_126 = DataErrorBit
                                                                            If ErrorBit123_124_125_126 = False Then
                                                                                Dim DOCdd As String = ""
                                                                                Dim DOCmm As String = ""
                                                                                DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                                If DOCmm.Length < 2 Then
                                                                                    DOCmm = "0" + DOCmm
                                                                                End If
                                                                                xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                                DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                                If DOCdd.Length < 2 Then
                                                                                    DOCdd = "0" + DOCdd
                                                                                End If
                                                                                DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                                If DOCmm.Length < 2 Then
                                                                                    DOCmm = "0" + DOCmm
                                                                                End If
                                                                                xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)


                                                                                ' The plan code is passed along, so the routine
                                                                                ' receives which of the three plans was chosen.
                                                                                docalculations106(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)


                                                                            End If
                                                                        End If
                                                                        If ErrorBit123_124_125_126 = False Then
                                                                            ' Plans 123 to 126 share one validator and one
                                                                            ' calculation routine, and their result is kept in
                                                                            ' Err123To126.
                                                                            If cmbPlanCode.Text = "123" Or cmbPlanCode.Text = "124" Or cmbPlanCode.Text = "125" Or cmbPlanCode.Text = "126" Then
                                                                                DataErrorBit = False
                                                                                Call ValidateFields14()
                                                                                Err123To126 = DataErrorBit
                                                                                If Err123To126 = False Then
                                                                                    Dim DOCdd As String = ""
                                                                                    Dim DOCmm As String = ""
                                                                                    DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                                    If DOCmm.Length < 2 Then
                                                                                        DOCmm = "0" + DOCmm
                                                                                    End If
                                                                                    xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                                    DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                                    If DOCdd.Length < 2 Then
                                                                                        DOCdd = "0" + DOCdd
                                                                                    End If
                                                                                    DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                                    If DOCmm.Length < 2 Then
                                                                                        DOCmm = "0" + DOCmm
                                                                                    End If
                                                                                    xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)

                                                                                    ' Called with the standard eight arguments,
                                                                                    ' including the keyed SA.
                                                                                    docalculations123To126(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                                                End If
                                                                            End If
                                                                            If Err123To126 = False Then
                                                                                ' Plan 149's validation result goes into
                                                                                ' ErrorBit805_806, which in turn gates the 805 and
                                                                                ' 806 test.
                                                                                If cmbPlanCode.Text = "149" Then
                                                                                    DataErrorBit = False
                                                                                    Call ValidateFields14()
                                                                                    ErrorBit805_806 = DataErrorBit
                                                                                    If ErrorBit805_806 = False Then
                                                                                        Dim DOCdd As String = ""
                                                                                        Dim DOCmm As String = ""
                                                                                        DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                                        If DOCmm.Length < 2 Then
                                                                                            DOCmm = "0" + DOCmm
                                                                                        End If
                                                                                        xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                                        DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                                        If DOCdd.Length < 2 Then
                                                                                            DOCdd = "0" + DOCdd
                                                                                        End If
                                                                                        DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                                        If DOCmm.Length < 2 Then
                                                                                            DOCmm = "0" + DOCmm
                                                                                        End If
                                                                                        xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                                                        ' Plan 149 is the last group that uses only the
                                                                                        ' standard eight-argument calculation call.
                                                                                        docalculations149(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                                                    End If

                                                                                End If
                                                                                If ErrorBit805_806 = False Then
                                                                                    ' Plans 805 and 806 add date-of-birth and modal
                                                                                    ' premium checks on top of ValidateFields14.
                                                                                    If cmbPlanCode.Text = "805" Or cmbPlanCode.Text = "806" Then
                                                                                        DataErrorBit = False
                                                                                        Call ValidateFields14()
                                                                                        ' No local copy is taken here; DataErrorBit is read
                                                                                        ' directly. A failure goes to the else branch below,
                                                                                        ' which clears DataErrorBit and marks the input
                                                                                        ' invalid.
                                                                                        If DataErrorBit = False Then
                                                                                            Dim DOCdd As String = ""
                                                                                            Dim DOCmm As String = ""
                                                                                            DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                                            If DOCmm.Length < 2 Then
                                                                                                DOCmm = "0" + DOCmm
                                                                                            End If
                                                                                            xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                                            DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                                            If DOCdd.Length < 2 Then
                                                                                                DOCdd = "0" + DOCdd
                                                                                            End If
                                                                                            DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                                            If DOCmm.Length < 2 Then
                                                                                                DOCmm = "0" + DOCmm
                                                                                            End If
                                                                                            xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                                                            ' Each part of DOBdate (day, month and year, by
                                                                                            ' fixed position) must be non-empty and have a
                                                                                            ' non-zero leading number. For example, "00/04/1985"
                                                                                            ' fails on the day, "12/04/" fails on the year, and
                                                                                            ' "12/04/1985" passes.
                                                                                            If Mid(DOBdate.Text, 1, 2) = "" Or Mid(DOBdate.Text, 4, 2) = "" Or Mid(DOBdate.Text, 7, 4) = "" Or Val(Mid(DOBdate.Text, 1, 2)) = 0 Or Val(Mid(DOBdate.Text, 4, 2)) = 0 Or Val(Mid(DOBdate.Text, 7, 4)) = 0 Then
                                                                                                ' The message box uses m.strCompany as its title.
                                                                                                ' Setting InvalidDataKeyedIn on the next line stops
                                                                                                ' the 808 and 809 tests.
                                                                                                MsgBox("Date of Birth invalid.", MsgBoxStyle.Information, m.strCompany)
                                                                                                InvalidDataKeyedIn = True
                                                                                            Else
                                                                                                ' ErrorBit becomes True if the modal premium is
                                                                                                ' empty, not numeric, or numerically zero. VB's Or
                                                                                                ' evaluates every term. For example, "" and "abc"
                                                                                                ' fail the first two tests, "0" fails the last one,
                                                                                                ' and "1500" passes.
                                                                                                ErrorBit = txtModalPremium.Text = "" Or Not IsNumeric(txtModalPremium.Text) Or Val(txtModalPremium.Text) = 0

                                                                                                If ErrorBit = False Then
                                                                                                    Dim NewDOB As String = Mid(DOBdate.Text, 1, 2) + "/" + Mid(DOBdate.Text, 4, 2) + "/" + Mid(DOBdate.Text, 7, 4)
                                                                                                    ' The day, month and year of birth are stored as
                                                                                                    ' numbers in shared fields before CalEntryAge805 and
                                                                                                    ' docalculations805 run. For example, "05/11/1980"
                                                                                                    ' gives 5, 11 and 1980.
                                                                                                    DOBdd805 = Val(Mid(DOBdate.Text, 1, 2))
                                                                                                    DOBmm805 = Val(Mid(DOBdate.Text, 4, 2))
                                                                                                    DOByyyy805 = Val(Mid(DOBdate.Text, 7, 4))
                                                                                                    ' The commencement day and month come from the
                                                                                                    ' padded DOCdd and DOCmm strings, so "07" gives 7.
                                                                                                    ' The year is read again from DOCdate positions 7 to
                                                                                                    ' 10.
                                                                                                    DOCdd805 = Val(DOCdd)
                                                                                                    DOCmm805 = Val(DOCmm)
                                                                                                    DOCyyyy805 = Val(Mid(DOCdate.Text, 7, 4))
                                                                                                    CalEntryAge805()
                                                                                                    ' Unlike most plans, this call passes the modal
                                                                                                    ' premium instead of the plan code and SA, together
                                                                                                    ' with both date strings.
                                                                                                    docalculations805(txtPolicyNumber.Text, txtModalPremium.Text, cmbPolTerm.Text, cmbPPT.Text, ComboMode.Text, xDOC, xFUP)
                                                                                                End If
                                                                                            End If
                                                                                        Else
                                                                                            ' Validator failure for 805 and 806: DataErrorBit is
                                                                                            ' cleared at once, and InvalidDataKeyedIn blocks the
                                                                                            ' tests for plans 808 and 809.
                                                                                            DataErrorBit = False
                                                                                            InvalidDataKeyedIn = True
                                                                                        End If
                                                                                    End If

                                                                                    ' For plans other than 805 and 806, both ErrorBit
                                                                                    ' and InvalidDataKeyedIn are still False at this
                                                                                    ' point, so control reaches the 808 test; it simply
                                                                                    ' does not match.
                                                                                    If ErrorBit = False Then
                                                                                        If InvalidDataKeyedIn = False Then
                                                                                            If InvalidDataKeyedIn = False Then
                                                                                                ' Plan 808 repeats the 805 pattern:
                                                                                                ' ValidateFields14, then the date-of-birth check,
                                                                                                ' then the premium check.
                                                                                                If cmbPlanCode.Text = "808" Then
                                                                                                    DataErrorBit = False
                                                                                                    Call ValidateFields14()

                                                                                                    If DataErrorBit = False Then
                                                                                                        Dim DOCdd As String = ""
                                                                                                        Dim DOCmm As String = ""
                                                                                                        DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                                                        If DOCmm.Length < 2 Then
                                                                                                            DOCmm = "0" + DOCmm
                                                                                                        End If
                                                                                                        xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                                                        DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                                                        If DOCdd.Length < 2 Then
                                                                                                            DOCdd = "0" + DOCdd
                                                                                                        End If
                                                                                                        DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                                                        If DOCmm.Length < 2 Then
                                                                                                            DOCmm = "0" + DOCmm
                                                                                                        End If
                                                                                                        xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                                                                        ' The same date-of-birth test as plan 805: each of
                                                                                                        ' the three fixed-position parts must be non-empty
                                                                                                        ' and non-zero.
                                                                                                        If Mid(DOBdate.Text, 1, 2) = "" Or Mid(DOBdate.Text, 4, 2) = "" Or Mid(DOBdate.Text, 7, 4) = "" Or Val(Mid(DOBdate.Text, 1, 2)) = 0 Or Val(Mid(DOBdate.Text, 4, 2)) = 0 Or Val(Mid(DOBdate.Text, 7, 4)) = 0 Then
                                                                                                            MsgBox("Date of Birth invalid.", MsgBoxStyle.Information, m.strCompany)
                                                                                                            InvalidDataKeyedIn = True
                                                                                                        Else
                                                                                                            ' Err808Pt takes the premium check here, so the
                                                                                                            ' clean-up pass can show the premium message for
                                                                                                            ' plan 808.
                                                                                                            Err808Pt = txtModalPremium.Text = "" Or Not IsNumeric(txtModalPremium.Text) Or Val(txtModalPremium.Text) = 0

                                                                                                            If Err808Pt = False Then
                                                                                                                Dim NewDOB As String = Mid(DOBdate.Text, 1, 2) + "/" + Mid(DOBdate.Text, 4, 2) + "/" + Mid(DOBdate.Text, 7, 4)
                                                                                                                ' Plan 808 fills the same shared date fields ending
                                                                                                                ' in 805 before CalEntryAge805 runs.
                                                                                                                DOBdd805 = Val(Mid(DOBdate.Text, 1, 2))
                                                                                                                DOBmm805 = Val(Mid(DOBdate.Text, 4, 2))
                                                                                                                DOByyyy805 = Val(Mid(DOBdate.Text, 7, 4))
                                                                                                                DOCdd805 = Val(DOCdd)
                                                                                                                DOCmm805 = Val(DOCmm)
                                                                                                                DOCyyyy805 = Val(Mid(DOCdate.Text, 7, 4))
                                                                                                                CalEntryAge805()
                                                                                                                ' The plan 808 calculation receives xDOC but no
                                                                                                                ' xFUP, even though xFUP was built above.
                                                                                                                docalculations808(txtPolicyNumber.Text, txtModalPremium.Text, cmbPolTerm.Text, cmbPPT.Text, ComboMode.Text, xDOC)
                                                                                                            End If
                                                                                                        End If
                                                                                                    Else
                                                                                                        ' Validator failure for plan 808: DataErrorBit is
                                                                                                        ' cleared, and InvalidDataKeyedIn keeps the plan 809
                                                                                                        ' test from running.
                                                                                                        DataErrorBit = False
                                                                                                        InvalidDataKeyedIn = True
                                                                                                    End If
                                                                                                End If
                                                                                                ' Plan 809 is tested only if neither the 808 premium
                                                                                                ' check nor any earlier 805 to 808 check has flagged
                                                                                                ' bad input.
                                                                                                If Err808Pt = False Then
                                                                                                    If InvalidDataKeyedIn = False Then
                                                                                                        If InvalidDataKeyedIn = False Then
                                                                                                            ' Plan 809 follows the same sequence as 805 and 808:
                                                                                                            ' validator, date of birth, premium, shared date
                                                                                                            ' fields, CalEntryAge805.
                                                                                                            If cmbPlanCode.Text = "809" Then
                                                                                                                DataErrorBit = False
                                                                                                                Call ValidateFields14()

                                                                                                                If DataErrorBit = False Then
                                                                                                                    Dim DOCdd As String = ""
                                                                                                                    Dim DOCmm As String = ""
                                                                                                                    DOCmm = Mid(FUPdate.Text, 4, 2)
                                                                                                                    If DOCmm.Length < 2 Then
                                                                                                                        DOCmm = "0" + DOCmm
                                                                                                                    End If
                                                                                                                    xFUP = DOCmm + "/" + Mid(FUPdate.Text, 7, 4)
                                                                                                                    DOCdd = Mid(DOCdate.Text, 1, 2)
                                                                                                                    If DOCdd.Length < 2 Then
                                                                                                                        DOCdd = "0" + DOCdd
                                                                                                                    End If
                                                                                                                    DOCmm = Mid(DOCdate.Text, 4, 2)
                                                                                                                    If DOCmm.Length < 2 Then
                                                                                                                        DOCmm = "0" + DOCmm
                                                                                                                    End If
                                                                                                                    xDOC = DOCdd + "/" + DOCmm + "/" + Mid(DOCdate.Text, 7, 4)
                                                                                                                    If Mid(DOBdate.Text, 1, 2) = "" Or Mid(DOBdate.Text, 4, 2) = "" Or Mid(DOBdate.Text, 7, 4) = "" Or Val(Mid(DOBdate.Text, 1, 2)) = 0 Or Val(Mid(DOBdate.Text, 4, 2)) = 0 Or Val(Mid(DOBdate.Text, 7, 4)) = 0 Then
                                                                                                                        MsgBox("Date of Birth invalid.", MsgBoxStyle.Information, m.strCompany)
                                                                                                                        InvalidDataKeyedIn = True
                                                                                                                    Else
                                                                                                                        ' Err809Pt holds plan 809's premium result; the
                                                                                                                        ' clean-up pass reports it with the same message as
                                                                                                                        ' the other two premium checks.
                                                                                                                        Err809Pt = txtModalPremium.Text = "" Or Not IsNumeric(txtModalPremium.Text) Or Val(txtModalPremium.Text) = 0

                                                                                                                        If Err809Pt = False Then
                                                                                                                            Dim NewDOB As String = Mid(DOBdate.Text, 1, 2) + "/" + Mid(DOBdate.Text, 4, 2) + "/" + Mid(DOBdate.Text, 7, 4)
                                                                                                                            DOBdd805 = Val(Mid(DOBdate.Text, 1, 2))
                                                                                                                            DOBmm805 = Val(Mid(DOBdate.Text, 4, 2))
                                                                                                                            DOByyyy805 = Val(Mid(DOBdate.Text, 7, 4))
                                                                                                                            DOCdd805 = Val(DOCdd)
                                                                                                                            DOCmm805 = Val(DOCmm)
                                                                                                                            DOCyyyy805 = Val(Mid(DOCdate.Text, 7, 4))
                                                                                                                            CalEntryAge805()
                                                                                                                            ' The plan 809 call passes txtSA.Text as its last
                                                                                                                            ' argument, after the premium and xDOC, and passes
                                                                                                                            ' no xFUP.
                                                                                                                            docalculations809(txtPolicyNumber.Text, txtModalPremium.Text, cmbPolTerm.Text, cmbPPT.Text, ComboMode.Text, xDOC, txtSA.Text)
                                                                                                                        End If
                                                                                                                    End If
                                                                                                                Else
                                                                                                                    ' Validator failure for plan 809: DataErrorBit is
                                                                                                                    ' cleared and the input is marked invalid.
                                                                                                                    DataErrorBit = False
                                                                                                                    InvalidDataKeyedIn = True
                                                                                                                End If

                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If

                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The clean-up pass starts with the three premium flags, which show a message and move
        ' focus to txtModalPremium. Only one of them can be True in a call, because each belongs
        ' to a different plan code.
        If Err809Pt = True Then
            Err809Pt = False
            MsgBox("Modal Premium invalid.", MsgBoxStyle.Information, m.strCompany)
            ' Moving focus puts the cursor in the premium box so the user can correct the value
            ' before running the calculation again.
            txtModalPremium.Focus()
            InvalidDataKeyedIn = True
        End If
        If Err808Pt = True Then
            Err808Pt = False
            MsgBox("Modal Premium invalid.", MsgBoxStyle.Information, m.strCompany)
            txtModalPremium.Focus()
            InvalidDataKeyedIn = True
        End If
        ' ErrorBit is the plan 805 and 806 premium check, reported with the same message as the
        ' 808 and 809 checks.
        If ErrorBit = True Then
            ErrorBit = False
            MsgBox("Modal Premium invalid.", MsgBoxStyle.Information, m.strCompany)
            txtModalPremium.Focus()
            InvalidDataKeyedIn = True
        End If
        ' The remaining flags show no message in this method. Each one is reset, DataErrorBit is
        ' cleared and the input is marked invalid, so the shared DataErrorBit is left False after
        ' any failed validation.
        If ErrorBit805_806 = True Then
            ErrorBit805_806 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err123To126 = True Then
            Err123To126 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If ErrorBit123_124_125_126 = True Then
            ErrorBit123_124_125_126 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If ErrorBit149 = True Then
            ErrorBit149 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If ErrorBit106 = True Then
            ErrorBit106 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err75_93 = True Then
            Err75_93 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err174 = True Then
            Err174 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If ErrorBit103 = True Then
            ErrorBit103 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err178 = True Then
            Err178 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err178S = True Then
            Err178S = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err154_155_156_157 = True Then
            Err154_155_156_157 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err165 = True Then
            Err165 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        If Err133 = True Then
            Err133 = False
            DataErrorBit = False
            InvalidDataKeyedIn = True
        End If
        ' The last six flags, from the plan 88 group back to plan 005, clear DataErrorBit but do
        ' not set InvalidDataKeyedIn.
        If ErrorBit165 = True Then
            ErrorBit165 = False
            DataErrorBit = False
        End If
        If ErrorBit88 = True Then
            ErrorBit88 = False
            DataErrorBit = False
        End If
        If ErrorBit48 = True Then
            ErrorBit48 = False
            DataErrorBit = False
        End If
        If ErrorBit14 = True Then
            ErrorBit14 = False
            DataErrorBit = False
        End If
        If ErrorBit8 = True Then
            ErrorBit8 = False
            DataErrorBit = False
        End If
        If ErrorBit005 = True Then
            ErrorBit005 = False
            DataErrorBit = False
        End If
        ' Resets the local invalid-input marker at the end of every call, whichever branch ran.
        InvalidDataKeyedIn = False
    End Sub

End Class
