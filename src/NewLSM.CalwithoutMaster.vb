' Routes a policy calculation on this form to one plan-specific routine, chosen by the exact text
' of cmbPlanCode. CalwithoutMaster walks a fixed, nested chain of plan tests. For the matching
' code it clears the shared DataErrorBit, runs a ValidateFields routine and copies DataErrorBit
' into a local flag. When that flag is False, it rebuilds the commencement and follow-up dates
' into the form fields xDOC and xFUP and calls a docalculations routine with the form's values. A
' raised flag stops every test nested below it. The clean-up after the chain shows the
' modal-premium message for plans 805, 806, 808 and 809, then clears the flags and DataErrorBit.
Partial Public Class NewLSM
    Inherits Form

    ''' <summary>
    ''' Calls at most one docalculations routine per run. Each plan test compares cmbPlanCode.Text
    ''' with literals, so "5", "05" and "005" all reach plan 5, while text such as "5 " with a
    ''' trailing space matches no block at all and nothing is calculated. Each test sits inside the
    ''' previous block's "flag = False" branch. A non-matching block leaves its flag False, so
    ''' control passes on to the next test. Nothing here catches exceptions, so a failed CInt or
    ''' CDbl conversion, or an exception from a calculation routine, leaves the method at that
    ''' point.
    ''' </summary>
    Private Sub CalwithoutMaster()

        ' Most of these flags receive DataErrorBit right after their block's validator runs;
        ' MOD805Error, MOD808Error and MOD809Error instead hold the modal-premium check. All start
        ' False, and that starting value is what lets a non-matching block hand control to the
        ' next test. Only a block whose plan code matches can turn its flag True.
        Dim MOD005Error As Boolean = False
        Dim MOD008Error As Boolean = False
        Dim MOD014Error As Boolean = False
        Dim MOD048Error As Boolean = False
        Dim MOD075Error As Boolean = False
        Dim MOD088Error As Boolean = False
        Dim MOD102Error As Boolean = False
        Dim MOD102bError As Boolean = False
        ' Set to True as soon as the first plan-102 block is entered, before its validator runs,
        ' so it is True whether or not that validation passes. The second plan-102 test further
        ' down requires it to be False.
        Dim Done102 As Boolean = False
        Dim MOD103Error As Boolean = False
        Dim MOD106Error As Boolean = False
        Dim MOD123Error As Boolean = False
        Dim MOD133Error As Boolean = False
        Dim MOD149Error As Boolean = False
        Dim MOD154Error As Boolean = False
        Dim MOD165Error As Boolean = False
        Dim MOD174Error As Boolean = False
        Dim MOD178Error As Boolean = False
        ' Plan 178 keeps two flags. MOD178Error covers mode text whose first character is "S", and
        ' MOD178bError covers every other mode. The tests below plan 178 continue only when both
        ' are False.
        Dim MOD178bError As Boolean = False
        Dim MOD179Error As Boolean = False
        Dim MOD805Error As Boolean = False
        Dim MOD808Error As Boolean = False
        Dim MOD809Error As Boolean = False

        ' Raised by the 805/806, 808 and 809 blocks when their validation fails or the date of
        ' birth is rejected. Only the plan-808 and plan-809 tests read it, and each is skipped
        ' while it is True. The clean-up after the chain also raises it for several flags, and the
        ' method clears it as its last step.
        Dim skipValidateIssAge As Boolean = False



        ' Plan 5 has its own validator, ValidateFields005. Its calculation call is one of two
        ' (with plan 8) that also receives the Integer returned by agein102.
        If cmbPlanCode.Text = "5" Or cmbPlanCode.Text = "05" Or cmbPlanCode.Text = "005" Then
            Dim tempFUP As String = ""
            Dim tempDOC As String = ""
            Dim tempVALU As Integer
            ' DataErrorBit is a form-level flag shared by all validators. It is cleared
            ' immediately before each validator, so the value read right afterwards reflects only
            ' that call and not a True left over from an earlier run or an earlier block.
            DataErrorBit = False
            ValidateFields005()
            ' Kept in a local so that the clean-up at the end can see which block failed. While it
            ' is True, every later plan test is skipped, because they all sit inside the next
            ' "MOD005Error = False" branch.
            MOD005Error = DataErrorBit
            If MOD005Error = False Then
                tempDOC = ""
                tempFUP = ""
                ' Characters 4 and 5 of the follow-up date are its month. For FUPdate.Text
                ' "01/06/2024", this gives "06", and the year taken from characters 7 to 10 is
                ' "2024".
                tempFUP = Mid(FUPdate.Text, 4, 2)
                ' Mid returns a shorter string, or "", when the text ends before the requested
                ' characters. This adds one leading zero in that case: "3" becomes "03", while ""
                ' becomes just "0". Text of full length is left untouched, even if it is not a
                ' number.
                If tempFUP.Length < 2 Then
                    tempFUP = "0" & tempFUP
                End If
                ' xFUP is a form field, not a local, so it keeps this value after the method
                ' returns. It holds only month and year, "06/2024" for the example above.
                xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                ' The commencement date is read as day from characters 1-2, month from 4-5 and
                ' year from 7-10. For "15/03/2024", the day is "15".
                tempDOC = Mid(DOCdate.Text, 1, 2)
                If tempDOC.Length < 2 Then
                    tempDOC = "0" & tempDOC
                End If
                ' tempFUP is reused here to hold the commencement month, not the follow-up month.
                ' Later blocks rely on this when they read the commencement month back out of
                ' tempFUP.
                tempFUP = Mid(DOCdate.Text, 4, 2)
                If tempFUP.Length < 2 Then
                    tempFUP = "0" & tempFUP
                End If
                ' Produces "15/03/2024" from "15/03/2024". A truncated entry such as "15/3" gives
                ' day "15", month "3" padded to "03" and an empty year, so xDOC becomes "15/03/".
                ' An unpadded "1/3/2024" is cut by position into "1/", "/2" and "24", giving
                ' "1///2/24"; the padding above does not repair such input.
                xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                ' agein102 is called only after xDOC and xFUP have been assigned for this run. Its
                ' Integer result goes unchanged into the last argument of the calculation.
                tempVALU = agein102()
                ' Term, premium-paying term and sum assured are passed as raw text. Plan 14 and
                ' plan 102, by contrast, convert term and sum assured at the call site.
                docalculations05(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                 xDOC, xFUP, tempVALU)
            End If
        End If
        ' Everything from plan 8 down to plan 809 is nested inside this test, so a failed plan-5
        ' validation prevents any other plan from being examined in the same run.
        If MOD005Error = False Then
            ' Plan 8 follows the same steps as plan 5, with its own validator ValidateFields008
            ' and the agein102 result passed to docalculations08.
            If cmbPlanCode.Text = "8" Or cmbPlanCode.Text = "08" Or cmbPlanCode.Text = "008" Then
                Dim tempFUP As String = ""
                Dim tempDOC As String = ""
                Dim tempVALU As Integer
                DataErrorBit = False
                ValidateFields008()
                ' Beyond stopping the chain, MOD008Error also gates the clean-up of the later
                ' plans' flags at the end. Every one of those later blocks lies inside this
                ' branch, so that gate is open whenever any of their flags could have been set.
                MOD008Error = DataErrorBit
                If MOD008Error = False Then
                    tempDOC = ""
                    tempFUP = ""
                    tempFUP = Mid(FUPdate.Text, 4, 2)
                    If tempFUP.Length < 2 Then
                        tempFUP = "0" & tempFUP
                    End If
                    xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                    tempDOC = Mid(DOCdate.Text, 1, 2)
                    If tempDOC.Length < 2 Then
                        tempDOC = "0" & tempDOC
                    End If
                    tempFUP = Mid(DOCdate.Text, 4, 2)
                    If tempFUP.Length < 2 Then
                        tempFUP = "0" & tempFUP
                    End If
                    xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                    tempVALU = agein102()
                    docalculations08(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                 xDOC, xFUP, tempVALU)
                End If
            End If
            If MOD008Error = False Then
                ' Seven code spellings share one path: 14, 014, 814, 90, 090, 91 and 091. All of
                ' them use ValidateFields14 and docalculations14, and the code text itself is
                ' passed through.
                If cmbPlanCode.Text = "14" Or cmbPlanCode.Text = "014" Or cmbPlanCode.Text = "814" Or cmbPlanCode.Text = "90" Or
                        cmbPlanCode.Text = "090" Or cmbPlanCode.Text = "91" Or cmbPlanCode.Text = "091" Then
                    Dim tempFUP As String = ""
                    Dim tempDOC As String = ""
                    DataErrorBit = False
                    ValidateFields14()
                    ' A True here skips every test nested below, including both plan-102 blocks.
                    MOD014Error = DataErrorBit
                    If MOD014Error = False Then
                        tempDOC = ""
                        tempFUP = ""
                        tempFUP = Mid(FUPdate.Text, 4, 2)
                        If tempFUP.Length < 2 Then
                            tempFUP = "0" & tempFUP
                        End If
                        xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                        tempDOC = Mid(DOCdate.Text, 1, 2)
                        If tempDOC.Length < 2 Then
                            tempDOC = "0" & tempDOC
                        End If
                        tempFUP = Mid(DOCdate.Text, 4, 2)
                        If tempFUP.Length < 2 Then
                            tempFUP = "0" & tempFUP
                        End If
                        xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                        ' CInt(cmbPolTerm.Text) and CDbl(txtSA.Text) are evaluated before the
                        ' call. Text such as "" or "10 yrs" throws InvalidCastException at this
                        ' point. CInt also rounds a fractional term to the nearest even integer on
                        ' a tie, so "12.5" becomes 12.
                        docalculations14(txtPolicyNumber.Text, cmbPlanCode.Text, CInt(cmbPolTerm.Text), cmbPPT.Text, CDbl(txtSA.Text), ComboMode.Text,
                                         xDOC, xFUP)
                    End If
                End If
                If MOD014Error = False Then
                    ' Plan 102 is tested again in a second block further down. That block is
                    ' skipped once this one has run, so this result is the one that stands.
                    If cmbPlanCode.Text = "102" Then
                        ' Set before validation, so a plan-102 run that fails ValidateFields14
                        ' still counts as having taken this block.
                        Done102 = True
                        Dim tempFUP As String = ""
                        Dim tempDOC As String = ""
                        DataErrorBit = False
                        ' Plan 102 reuses the plan-14 validator. Its calculation is chosen below
                        ' by the payment mode.
                        ValidateFields14()
                        MOD102Error = DataErrorBit
                        If MOD102Error = False Then
                            tempDOC = ""
                            tempFUP = ""
                            tempFUP = Mid(FUPdate.Text, 4, 2)
                            If tempFUP.Length < 2 Then
                                tempFUP = "0" & tempFUP
                            End If
                            xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                            tempDOC = Mid(DOCdate.Text, 1, 2)
                            If tempDOC.Length < 2 Then
                                tempDOC = "0" & tempDOC
                            End If
                            tempFUP = Mid(DOCdate.Text, 4, 2)
                            If tempFUP.Length < 2 Then
                                tempFUP = "0" & tempFUP
                            End If
                            xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)


                            ' The first character of ComboMode.Text decides the routine. Mode text
                            ' starting with "S" goes to docalculations48S with text arguments. Any
                            ' other mode goes to docalculations14 with term and sum assured
                            ' converted by CInt and CDbl.
                            If Mid(ComboMode.Text, 1, 1) = "S" Then
                                tempFUP = Mid(FUPdate.Text, 4, 2)
                                If tempFUP.Length < 2 Then
                                    tempFUP = "0" & tempFUP
                                End If
                                xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                tempDOC = Mid(DOCdate.Text, 1, 2)
                                If tempDOC.Length < 2 Then
                                    tempDOC = "0" & tempDOC
                                End If
                                tempFUP = Mid(DOCdate.Text, 4, 2)
                                If tempFUP.Length < 2 Then
                                    tempFUP = "0" & tempFUP
                                End If
                                xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                ' docalculations48S is shared with plan 48 when its premium-paying
                                ' term is 1.
                                docalculations48S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                             xDOC, xFUP)
                            Else
                                docalculations14(txtPolicyNumber.Text, cmbPlanCode.Text, CInt(cmbPolTerm.Text), cmbPPT.Text, CDbl(txtSA.Text), ComboMode.Text,
                                             xDOC, xFUP)
                            End If
                        End If
                    End If
                    ' Reached for plan 102 only when its validation passed. For any other plan
                    ' code, this flag is still False.
                    If MOD102Error = False Then
                        ' Plan 48 has its own validator. The premium-paying term then picks
                        ' between two calculation routines.
                        If cmbPlanCode.Text = "48" Or cmbPlanCode.Text = "048" Then
                            Dim tempFUP As String = ""
                            Dim tempDOC As String = ""
                            DataErrorBit = False
                            ValidateFields48()
                            MOD048Error = DataErrorBit

                            If MOD048Error = False Then
                                ' Val reads leading digits and stops at the first other character.
                                ' So "1", "01" and "1 year" all count as 1 and take the
                                ' docalculations48S branch. An empty or non-numeric entry gives 0
                                ' and, like every value other than 1, goes to docalculations88.
                                If Not Val(cmbPPT.Text) = 1 Then
                                    tempDOC = ""
                                    tempFUP = ""
                                    tempFUP = Mid(FUPdate.Text, 4, 2)
                                    If tempFUP.Length < 2 Then
                                        tempFUP = "0" & tempFUP
                                    End If
                                    xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                    tempDOC = Mid(DOCdate.Text, 1, 2)
                                    If tempDOC.Length < 2 Then
                                        tempDOC = "0" & tempDOC
                                    End If
                                    tempFUP = Mid(DOCdate.Text, 4, 2)
                                    If tempFUP.Length < 2 Then
                                        tempFUP = "0" & tempFUP
                                    End If
                                    xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                    ' Plan 48 with a premium-paying term other than 1 uses the
                                    ' same routine as plans 88 and 89.
                                    docalculations88(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                 xDOC, xFUP)
                                Else
                                    tempDOC = ""
                                    tempFUP = ""
                                    tempFUP = Mid(FUPdate.Text, 4, 2)
                                    If tempFUP.Length < 2 Then
                                        tempFUP = "0" & tempFUP
                                    End If
                                    xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                    tempDOC = Mid(DOCdate.Text, 1, 2)
                                    If tempDOC.Length < 2 Then
                                        tempDOC = "0" & tempDOC
                                    End If
                                    tempFUP = Mid(DOCdate.Text, 4, 2)
                                    If tempFUP.Length < 2 Then
                                        tempFUP = "0" & tempFUP
                                    End If
                                    xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                    docalculations48S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                 xDOC, xFUP)
                                End If
                            End If
                        End If
                        If MOD048Error = False Then
                            ' Plans 88 and 89, in either spelling, validate with ValidateFields14
                            ' and then go to docalculations88.
                            If cmbPlanCode.Text = "88" Or cmbPlanCode.Text = "088" Or cmbPlanCode.Text = "89" Or cmbPlanCode.Text = "089" Then
                                Dim tempFUP As String = ""
                                Dim tempDOC As String = ""
                                DataErrorBit = False
                                ValidateFields14()
                                MOD088Error = DataErrorBit
                                If MOD088Error = False Then
                                    tempDOC = ""
                                    tempFUP = ""
                                    tempFUP = Mid(FUPdate.Text, 4, 2)
                                    If tempFUP.Length < 2 Then
                                        tempFUP = "0" & tempFUP
                                    End If
                                    xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                    tempDOC = Mid(DOCdate.Text, 1, 2)
                                    If tempDOC.Length < 2 Then
                                        tempDOC = "0" & tempDOC
                                    End If
                                    tempFUP = Mid(DOCdate.Text, 4, 2)
                                    If tempFUP.Length < 2 Then
                                        tempFUP = "0" & tempFUP
                                    End If
                                    xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                    docalculations88(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                 xDOC, xFUP)
                                End If
                            End If
                            If MOD088Error = False Then
                                ' Plan 133 validates with ValidateFields14 and then goes to
                                ' docalculations133 with all values as text.
                                If cmbPlanCode.Text = "133" Then
                                    Dim tempFUP As String = ""
                                    Dim tempDOC As String = ""
                                    DataErrorBit = False
                                    ValidateFields14()
                                    MOD133Error = DataErrorBit
                                    If MOD133Error = False Then
                                        tempDOC = ""
                                        tempFUP = ""
                                        tempFUP = Mid(FUPdate.Text, 4, 2)
                                        If tempFUP.Length < 2 Then
                                            tempFUP = "0" & tempFUP
                                        End If
                                        xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                        tempDOC = Mid(DOCdate.Text, 1, 2)
                                        If tempDOC.Length < 2 Then
                                            tempDOC = "0" & tempDOC
                                        End If
                                        tempFUP = Mid(DOCdate.Text, 4, 2)
                                        If tempFUP.Length < 2 Then
                                            tempFUP = "0" & tempFUP
                                        End If
                                        xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                        docalculations133(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                     xDOC, xFUP)
                                    End If
                                End If
                                If MOD133Error = False Then
                                    ' Plan 165 has its own validator, ValidateFields165. It is the
                                    ' one plan in this chain whose follow-up date carries a day,
                                    ' and it also passes the date of birth.
                                    If cmbPlanCode.Text = "165" Then
                                        Dim tempFUP As String = ""
                                        Dim tempDOC As String = ""
                                        DataErrorBit = False
                                        ValidateFields165()
                                        MOD165Error = DataErrorBit
                                        If MOD165Error = False Then
                                            tempDOC = ""
                                            tempFUP = ""
                                            tempFUP = Mid(FUPdate.Text, 4, 2)
                                            If tempFUP.Length < 2 Then
                                                tempFUP = "0" & tempFUP
                                            End If
                                            xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                            tempDOC = Mid(DOCdate.Text, 1, 2)
                                            If tempDOC.Length < 2 Then
                                                tempDOC = "0" & tempDOC
                                            End If
                                            tempFUP = Mid(DOCdate.Text, 4, 2)
                                            If tempFUP.Length < 2 Then
                                                tempFUP = "0" & tempFUP
                                            End If
                                            ' Prefixes the commencement day to the month/year
                                            ' already in xFUP. With commencement "15/03/2024" and
                                            ' follow-up "01/06/2024", xFUP goes from "06/2024" to
                                            ' "15/06/2024". This must run after xFUP is first
                                            ' built and before the call.
                                            xFUP = tempDOC & "/" & xFUP
                                            xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                            ' The date of birth is cut by position with no zero
                                            ' padding. "05/11/1980" stays "05/11/1980", while a
                                            ' short entry like "5/11/1980" yields "5/" & "/" &
                                            ' "1/" & "/" & "980".
                                            Dim xDOB As String = Mid(DOBdate.Text, 1, 2) & "/" & Mid(DOBdate.Text, 4, 2) & "/" & Mid(DOBdate.Text, 7, 4)
                                            ' Term, premium-paying term and sum assured are all
                                            ' converted here, so each must hold text that CInt or
                                            ' CDbl accepts.
                                            docalculations165(txtPolicyNumber.Text, cmbPlanCode.Text, CInt(cmbPolTerm.Text), CInt(cmbPPT.Text), CDbl(txtSA.Text), ComboMode.Text,
                                                             xDOC, xFUP, xDOB)
                                        End If
                                    End If
                                    If MOD165Error = False Then
                                        ' Codes 154 to 157 share ValidateFields14 and a single
                                        ' calculation routine. Only the plan code text passed
                                        ' through differs between them at this call.
                                        If cmbPlanCode.Text = "154" Or cmbPlanCode.Text = "155" Or cmbPlanCode.Text = "156" Or cmbPlanCode.Text = "157" Then
                                            Dim tempFUP As String = ""
                                            Dim tempDOC As String = ""
                                            DataErrorBit = False
                                            ValidateFields14()
                                            MOD154Error = DataErrorBit
                                            If MOD154Error = False Then
                                                tempFUP = ""
                                                tempDOC = ""
                                                tempFUP = Mid(FUPdate.Text, 4, 2)
                                                If tempFUP.Length < 2 Then
                                                    tempFUP = "0" & tempFUP
                                                End If
                                                xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                tempDOC = Mid(DOCdate.Text, 1, 2)
                                                If tempDOC.Length < 2 Then
                                                    tempDOC = "0" & tempDOC
                                                End If
                                                tempFUP = Mid(DOCdate.Text, 4, 2)
                                                If tempFUP.Length < 2 Then
                                                    tempFUP = "0" & tempFUP
                                                End If
                                                xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                docalculations154_155_156_157(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                            End If


                                        End If
                                        If MOD154Error = False Then
                                            If cmbPlanCode.Text = "178" Then
                                                Dim tempFUP As String = ""
                                                Dim tempDOC As String = ""
                                                ' Both modes use ValidateFields178. The first
                                                ' character "S" of the mode selects
                                                ' docalculations178S and MOD178Error; any other mode
                                                ' selects docalculations178 and MOD178bError.
                                                If Mid(ComboMode.Text, 1, 1) = "S" Then
                                                    DataErrorBit = False
                                                    ValidateFields178()
                                                    MOD178Error = DataErrorBit
                                                    If MOD178Error = False Then
                                                        tempDOC = ""
                                                        tempFUP = ""
                                                        tempFUP = Mid(FUPdate.Text, 4, 2)
                                                        If tempFUP.Length < 2 Then
                                                            tempFUP = "0" & tempFUP
                                                        End If
                                                        xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                        tempDOC = Mid(DOCdate.Text, 1, 2)
                                                        If tempDOC.Length < 2 Then
                                                            tempDOC = "0" & tempDOC
                                                        End If
                                                        tempFUP = Mid(DOCdate.Text, 4, 2)
                                                        If tempFUP.Length < 2 Then
                                                            tempFUP = "0" & tempFUP
                                                        End If
                                                        xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                        docalculations178S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                    End If
                                                Else
                                                    DataErrorBit = False
                                                    ValidateFields178()
                                                    MOD178bError = DataErrorBit
                                                    If MOD178bError = False Then
                                                        tempDOC = ""
                                                        tempFUP = ""
                                                        tempFUP = Mid(FUPdate.Text, 4, 2)
                                                        If tempFUP.Length < 2 Then
                                                            tempFUP = "0" & tempFUP
                                                        End If
                                                        xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                        tempDOC = Mid(DOCdate.Text, 1, 2)
                                                        If tempDOC.Length < 2 Then
                                                            tempDOC = "0" & tempDOC
                                                        End If
                                                        tempFUP = Mid(DOCdate.Text, 4, 2)
                                                        If tempFUP.Length < 2 Then
                                                            tempFUP = "0" & tempFUP
                                                        End If
                                                        xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                        docalculations178(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)
                                                    End If
                                                End If
                                            End If
                                            ' Both plan-178 flags must be False to continue. Only
                                            ' one of them can have been set in a run, depending on
                                            ' the mode.
                                            If MOD178bError = False Then
                                                If MOD178Error = False Then
                                                    If cmbPlanCode.Text = "179" Then
                                                        Dim tempFUP As String = ""
                                                        Dim tempDOC As String = ""
                                                        ' The extra label and combo box are shown before
                                                        ' validation runs, so they stay visible with the new
                                                        ' item list even when ValidateFields179 then fails.
                                                        Label16.Visible = True
                                                        cmbLA179.Visible = True
                                                        ' The list is emptied on every plan-179 run, so
                                                        ' changing the term and running again does not pile
                                                        ' up earlier entries.
                                                        cmbLA179.Items.Clear()
                                                        If cmbPlanCode.Text = "179" Then
                                                            ' Exact text match on the policy term. For "12",
                                                            ' "15" or "20", one matching value is added; a term
                                                            ' such as "012" or "25" adds none.
                                                            If cmbPolTerm.Text = "12" Then
                                                                cmbLA179.Items.Add("275")
                                                            End If
                                                            If cmbPolTerm.Text = "15" Then
                                                                cmbLA179.Items.Add("325")
                                                            End If
                                                            If cmbPolTerm.Text = "20" Then
                                                                cmbLA179.Items.Add("425")
                                                            End If
                                                            ' A blank entry is always added last, so for an
                                                            ' unlisted term the combo box holds only that blank
                                                            ' item.
                                                            cmbLA179.Items.Add("")
                                                        End If
                                                        DataErrorBit = False
                                                        ' Runs after the list has been rebuilt for the
                                                        ' current term.
                                                        ValidateFields179()
                                                        MOD179Error = DataErrorBit
                                                        If MOD179Error = False Then
                                                            tempDOC = ""
                                                            tempFUP = ""
                                                            tempFUP = Mid(FUPdate.Text, 4, 2)
                                                            If tempFUP.Length < 2 Then
                                                                tempFUP = "0" & tempFUP
                                                            End If
                                                            xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                            tempDOC = Mid(DOCdate.Text, 1, 2)
                                                            If tempDOC.Length < 2 Then
                                                                tempDOC = "0" & tempDOC
                                                            End If
                                                            tempFUP = Mid(DOCdate.Text, 4, 2)
                                                            If tempFUP.Length < 2 Then
                                                                tempFUP = "0" & tempFUP
                                                            End If
                                                            xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                            ' Plan 179 also passes the modal premium text, as
                                                            ' plan 174 does.
                                                            docalculations179(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                                     xDOC, xFUP, txtModalPremium.Text)
                                                        End If
                                                    End If
                                                    If MOD179Error = False Then
                                                        ' Plan 174 shows the same label and combo box as
                                                        ' plan 179. It empties the list without adding
                                                        ' items, and it validates with ValidateFields179.
                                                        If cmbPlanCode.Text = "174" Then
                                                            Dim tempFUP As String = ""
                                                            Dim tempDOC As String = ""
                                                            Label16.Visible = True
                                                            cmbLA179.Visible = True
                                                            cmbLA179.Items.Clear()
                                                            ' The Integer 0 is converted implicitly, leaving the
                                                            ' combo box showing the text "0" with an empty item
                                                            ' list.
                                                            cmbLA179.Text = 0
                                                            DataErrorBit = False
                                                            ValidateFields179()
                                                            ' Although the validator is the plan-179 one, its
                                                            ' result is kept in MOD174Error, so the clean-up
                                                            ' treats it as a plan-174 failure.
                                                            MOD174Error = DataErrorBit
                                                            If MOD174Error = False Then
                                                                tempDOC = ""
                                                                tempFUP = ""
                                                                tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                If tempFUP.Length < 2 Then
                                                                    tempFUP = "0" & tempFUP
                                                                End If
                                                                xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                If tempDOC.Length < 2 Then
                                                                    tempDOC = "0" & tempDOC
                                                                End If
                                                                tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                If tempFUP.Length < 2 Then
                                                                    tempFUP = "0" & tempFUP
                                                                End If
                                                                xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                docalculations174(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                                             xDOC, xFUP, txtModalPremium.Text)
                                                            End If
                                                        End If
                                                        If MOD174Error = False Then
                                                            ' Plans 75 and 93, in either spelling, validate with
                                                            ' ValidateFields14 and go to docalculations75.
                                                            If cmbPlanCode.Text = "75" Or cmbPlanCode.Text = "075" Or cmbPlanCode.Text = "93" Or cmbPlanCode.Text = "093" Then
                                                                Dim tempFUP As String = ""
                                                                Dim tempDOC As String = ""
                                                                DataErrorBit = False
                                                                ValidateFields14()
                                                                MOD075Error = DataErrorBit
                                                                If MOD075Error = False Then
                                                                    tempDOC = ""
                                                                    tempFUP = ""
                                                                    tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                    If tempFUP.Length < 2 Then
                                                                        tempFUP = "0" & tempFUP
                                                                    End If
                                                                    xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                    tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                    If tempDOC.Length < 2 Then
                                                                        tempDOC = "0" & tempDOC
                                                                    End If
                                                                    tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                    If tempFUP.Length < 2 Then
                                                                        tempFUP = "0" & tempFUP
                                                                    End If
                                                                    xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                    docalculations75(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                                                     xDOC, xFUP)

                                                                End If
                                                            End If
                                                            If MOD075Error = False Then
                                                                ' Done102 is set the moment the first plan-102 block
                                                                ' is entered. So this test is False whenever that
                                                                ' block was entered for the current code.
                                                                If cmbPlanCode.Text = "102" And Done102 = False Then
                                                                    Dim tempFUP As String = ""
                                                                    Dim tempDOC As String = ""
                                                                    DataErrorBit = False
                                                                    ValidateFields14()
                                                                    MOD102bError = DataErrorBit
                                                                    If MOD102bError = False Then
                                                                        ' The first plan-102 block has not run here. Val gives 0 for blank or
                                                                        ' non-numeric PPT, so such text takes the
                                                                        ' docalculations48S path here, while the plan-48
                                                                        ' test uses Not = 1 and sends 0 to docalculations88.
                                                                        If Val(cmbPPT.Text) <= 1 Then
                                                                            docalculations48S(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text,
                                                                                          ComboMode.Text, xDOC, xFUP)
                                                                        Else
                                                                            tempDOC = ""
                                                                            tempFUP = ""
                                                                            tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                            If tempFUP.Length < 2 Then
                                                                                tempFUP = "0" & tempFUP
                                                                            End If
                                                                            xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                            tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                            If tempDOC.Length < 2 Then
                                                                                tempDOC = "0" & tempDOC
                                                                            End If
                                                                            tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                            If tempFUP.Length < 2 Then
                                                                                tempFUP = "0" & tempFUP
                                                                            End If
                                                                            xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                            docalculations14(txtPolicyNumber.Text, cmbPlanCode.Text, CInt(cmbPolTerm.Text), cmbPPT.Text, CDbl(txtSA.Text), ComboMode.Text,
                                                                                         xDOC, xFUP)
                                                                        End If
                                                                    End If
                                                                End If
                                                                ' MOD102bError can only be True if the second
                                                                ' plan-102 block ran and its validation failed;
                                                                ' otherwise the chain continues to plan 103.
                                                                If MOD102bError = False Then
                                                                    ' Plan 103 converts term and sum assured at the call
                                                                    ' site, as plans 14 and 102 do, so both fields must
                                                                    ' hold convertible text.
                                                                    If cmbPlanCode.Text = "103" Then
                                                                        Dim tempFUP As String = ""
                                                                        Dim tempDOC As String = ""
                                                                        DataErrorBit = False
                                                                        ValidateFields14()
                                                                        MOD103Error = DataErrorBit

                                                                        If MOD103Error = False Then
                                                                            tempDOC = ""
                                                                            tempFUP = ""
                                                                            tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                            If tempFUP.Length < 2 Then
                                                                                tempFUP = "0" & tempFUP
                                                                            End If
                                                                            xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                            tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                            If tempDOC.Length < 2 Then
                                                                                tempDOC = "0" & tempDOC
                                                                            End If
                                                                            tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                            If tempFUP.Length < 2 Then
                                                                                tempFUP = "0" & tempFUP
                                                                            End If
                                                                            xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                            docalculations103(txtPolicyNumber.Text, cmbPlanCode.Text, CInt(cmbPolTerm.Text), cmbPPT.Text, CDbl(txtSA.Text), ComboMode.Text,
                                                                                         xDOC, xFUP)
                                                                        End If
                                                                    End If
                                                                    If MOD103Error = False Then
                                                                        ' Plans 106, 107 and 108 share ValidateFields14 and
                                                                        ' docalculations106, with all values passed as text.
                                                                        If cmbPlanCode.Text = "106" Or cmbPlanCode.Text = "107" Or cmbPlanCode.Text = "108" Then
                                                                            Dim tempFUP As String = ""
                                                                            Dim tempDOC As String = ""
                                                                            DataErrorBit = False
                                                                            ValidateFields14()
                                                                            MOD106Error = DataErrorBit
                                                                            If MOD106Error = False Then
                                                                                tempDOC = ""
                                                                                tempFUP = ""
                                                                                tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                                If tempFUP.Length < 2 Then
                                                                                    tempFUP = "0" & tempFUP
                                                                                End If
                                                                                xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                                tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                                If tempDOC.Length < 2 Then
                                                                                    tempDOC = "0" & tempDOC
                                                                                End If
                                                                                tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                                If tempFUP.Length < 2 Then
                                                                                    tempFUP = "0" & tempFUP
                                                                                End If
                                                                                xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                                docalculations106(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                                                         xDOC, xFUP)

                                                                            End If
                                                                        End If
                                                                        If MOD106Error = False Then
                                                                            ' Plans 123 to 126 share ValidateFields14 and
                                                                            ' docalculations123To126.
                                                                            If cmbPlanCode.Text = "123" Or cmbPlanCode.Text = "124" Or cmbPlanCode.Text = "125" Or cmbPlanCode.Text = "126" Then
                                                                                Dim tempFUP As String = ""
                                                                                Dim tempDOC As String = ""
                                                                                DataErrorBit = False
                                                                                ValidateFields14()
                                                                                MOD123Error = DataErrorBit
                                                                                If MOD123Error = False Then
                                                                                    tempDOC = ""
                                                                                    tempFUP = ""
                                                                                    tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                                    If tempFUP.Length < 2 Then
                                                                                        tempFUP = "0" & tempFUP
                                                                                    End If
                                                                                    xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                                    tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                                    If tempDOC.Length < 2 Then
                                                                                        tempDOC = "0" & tempDOC
                                                                                    End If
                                                                                    tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                                    If tempFUP.Length < 2 Then
                                                                                        tempFUP = "0" & tempFUP
                                                                                    End If
                                                                                    xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                                    docalculations123To126(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text,
                                                                                                           cmbPPT.Text, txtSA.Text, ComboMode.Text, xDOC, xFUP)

                                                                                End If
                                                                            End If
                                                                            If MOD123Error = False Then
                                                                                ' Plans 149 and 815 share ValidateFields14 and
                                                                                ' docalculations149.
                                                                                If cmbPlanCode.Text = "149" Or cmbPlanCode.Text = "815" Then
                                                                                    Dim tempFUP As String = ""
                                                                                    Dim tempDOC As String = ""
                                                                                    DataErrorBit = False
                                                                                    ValidateFields14()
                                                                                    MOD149Error = DataErrorBit
                                                                                    If MOD149Error = False Then
                                                                                        tempDOC = ""
                                                                                        tempFUP = ""
                                                                                        tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                                        If tempFUP.Length < 2 Then
                                                                                            tempFUP = "0" & tempFUP
                                                                                        End If
                                                                                        xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                                        tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                                        If tempDOC.Length < 2 Then
                                                                                            tempDOC = "0" & tempDOC
                                                                                        End If
                                                                                        tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                                        If tempFUP.Length < 2 Then
                                                                                            tempFUP = "0" & tempFUP
                                                                                        End If
                                                                                        xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                                        docalculations149(txtPolicyNumber.Text, cmbPlanCode.Text, cmbPolTerm.Text, cmbPPT.Text, txtSA.Text, ComboMode.Text,
                                                                                                     xDOC, xFUP)

                                                                                    End If
                                                                                End If
                                                                                If MOD149Error = False Then
                                                                                    ' Plans 805 and 806 are calculated from the modal
                                                                                    ' premium, not the sum assured. They need a valid
                                                                                    ' date of birth and a usable premium in addition to
                                                                                    ' ValidateFields14.
                                                                                    If cmbPlanCode.Text = "805" Or cmbPlanCode.Text = "806" Then
                                                                                        Dim tempFUP As String = ""
                                                                                        Dim tempDOC As String = ""
                                                                                        DataErrorBit = False
                                                                                        ValidateFields14()

                                                                                        ' No MOD flag records this validation result.
                                                                                        ' DataErrorBit is read directly, and the failure
                                                                                        ' branch clears it itself.
                                                                                        If DataErrorBit = False Then
                                                                                            tempDOC = ""
                                                                                            tempFUP = ""
                                                                                            tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                                            If tempFUP.Length < 2 Then
                                                                                                tempFUP = "0" & tempFUP
                                                                                            End If
                                                                                            xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                                            tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                                            If tempDOC.Length < 2 Then
                                                                                                tempDOC = "0" & tempDOC
                                                                                            End If
                                                                                            tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                                            If tempFUP.Length < 2 Then
                                                                                                tempFUP = "0" & tempFUP
                                                                                            End If
                                                                                            xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                                            ' Rejects a date of birth whose day, month or year
                                                                                            ' part is missing or reads as 0 through Val. For
                                                                                            ' "7/5/1990", characters 4-5 are "/1", and Val("/1")
                                                                                            ' gives 0, so this form is refused. "00/05/1990" is
                                                                                            ' refused for its zero day. "07/05/1990" passes.
                                                                                            If Not (Mid(DOBdate.Text, 1, 2) = "" Or Mid(DOBdate.Text, 4, 2) = "" Or Mid(DOBdate.Text, 7, 4) = "" Or
                                                                                                Val(Mid(DOBdate.Text, 1, 2)) = 0 Or Val(Mid(DOBdate.Text, 4, 2)) = 0 Or Val(Mid(DOBdate.Text, 7, 4)) = 0) Then
                                                                                                ' True when the premium is empty, not numeric, or
                                                                                                ' numerically zero. So "", "abc", "0" and "0.00" all
                                                                                                ' set the flag, while "1250.50" leaves it False and
                                                                                                ' lets the CDbl conversion in the call go ahead.
                                                                                                MOD805Error = txtModalPremium.Text = "" Or Not IsNumeric(txtModalPremium.Text) Or Val(txtModalPremium.Text) = 0
                                                                                                If MOD805Error = False Then
                                                                                                    Dim xDOB As String = Mid(DOBdate.Text, 1, 2) & "/" & Mid(DOBdate.Text, 4, 2) & "/" & Mid(DOBdate.Text, 7, 4)
                                                                                                    ' The date of birth and commencement parts are
                                                                                                    ' copied into form fields just before CalEntryAge805
                                                                                                    ' runs, so that call runs with this run's dates in
                                                                                                    ' place. For commencement "15/03/2024", DOCdd805 =
                                                                                                    ' 15, DOCmm805 = 3 and DOCyyyy805 = 2024.
                                                                                                    DOBdd805 = Val(Mid(DOBdate.Text, 1, 2))
                                                                                                    DOBmm805 = Val(Mid(DOBdate.Text, 4, 2))
                                                                                                    DOByyyy805 = Val(Mid(DOBdate.Text, 7, 4))
                                                                                                    DOCdd805 = Val(tempDOC)
                                                                                                    ' tempFUP holds the commencement month at this
                                                                                                    ' point, not the follow-up month, because it was
                                                                                                    ' last assigned from characters 4-5 of DOCdate.
                                                                                                    DOCmm805 = Val(tempFUP)
                                                                                                    DOCyyyy805 = Val(Mid(DOCdate.Text, 7, 4))
                                                                                                    CalEntryAge805()
                                                                                                    ' Passes the premium as a Double, together with term
                                                                                                    ' and premium-paying term converted by CInt, plus
                                                                                                    ' both rebuilt dates. The sum assured is not passed.
                                                                                                    docalculations805(txtPolicyNumber.Text, CDbl(txtModalPremium.Text), CInt(cmbPolTerm.Text), CInt(cmbPPT.Text), ComboMode.Text,
                                                                                                        xDOC, xFUP)
                                                                                                End If

                                                                                            Else
                                                                                                ' The message box uses m.strCompany as its caption.
                                                                                                ' No calculation runs, and the flag set next keeps
                                                                                                ' plans 808 and 809 from being tried.
                                                                                                MsgBox("Date of Birth invalid.", vbInformation, m.strCompany)
                                                                                                skipValidateIssAge = True

                                                                                            End If
                                                                                        Else
                                                                                            ' Validation failed, so DataErrorBit is cleared here
                                                                                            ' directly, since no MOD flag carries this failure
                                                                                            ' to the clean-up at the end.
                                                                                            DataErrorBit = False
                                                                                            skipValidateIssAge = True
                                                                                        End If
                                                                                    End If
                                                                                    ' MOD805Error is True only when the date of birth
                                                                                    ' passed but the premium did not. In that case the
                                                                                    ' 808 and 809 tests are skipped, and the clean-up
                                                                                    ' shows the premium message.
                                                                                    If MOD805Error = False Then
                                                                                        If skipValidateIssAge = False Then
                                                                                            ' Plan 808 repeats the 805 checks: ValidateFields14,
                                                                                            ' the date-of-birth test and the premium test. It
                                                                                            ' then reuses the same 805 date fields and entry-age
                                                                                            ' routine.
                                                                                            If cmbPlanCode.Text = "808" Then
                                                                                                Dim tempFUP As String = ""
                                                                                                Dim tempDOC As String = ""
                                                                                                DataErrorBit = False
                                                                                                ValidateFields14()
                                                                                                If DataErrorBit = False Then
                                                                                                    tempDOC = ""
                                                                                                    tempFUP = ""
                                                                                                    tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                                                    If tempFUP.Length < 2 Then
                                                                                                        tempFUP = "0" & tempFUP
                                                                                                    End If
                                                                                                    xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                                                    tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                                                    If tempDOC.Length < 2 Then
                                                                                                        tempDOC = "0" & tempDOC
                                                                                                    End If
                                                                                                    tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                                                    If tempFUP.Length < 2 Then
                                                                                                        tempFUP = "0" & tempFUP
                                                                                                    End If
                                                                                                    xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                                                    If Not (Mid(DOBdate.Text, 1, 2) = "" Or Mid(DOBdate.Text, 4, 2) = "" Or Mid(DOBdate.Text, 7, 4) = "" Or
                                                                                                        Val(Mid(DOBdate.Text, 1, 2)) = 0 Or Val(Mid(DOBdate.Text, 4, 2)) = 0 Or Val(Mid(DOBdate.Text, 7, 4)) = 0) Then
                                                                                                        MOD808Error = txtModalPremium.Text = "" Or Not IsNumeric(txtModalPremium.Text) Or Val(txtModalPremium.Text) = 0
                                                                                                        If MOD808Error = False Then
                                                                                                            Dim xDOB As String = Mid(DOBdate.Text, 1, 2) & "/" & Mid(DOBdate.Text, 4, 2) & "/" & Mid(DOBdate.Text, 7, 4)
                                                                                                            DOBdd805 = Val(Mid(DOBdate.Text, 1, 2))
                                                                                                            DOBmm805 = Val(Mid(DOBdate.Text, 4, 2))
                                                                                                            DOByyyy805 = Val(Mid(DOBdate.Text, 7, 4))
                                                                                                            DOCdd805 = Val(tempDOC)
                                                                                                            DOCmm805 = Val(tempFUP)
                                                                                                            DOCyyyy805 = Val(Mid(DOCdate.Text, 7, 4))
                                                                                                            CalEntryAge805()
                                                                                                            ' Unlike plan 805, the plan-808 routine receives
                                                                                                            ' only the commencement date. xFUP is rebuilt above
                                                                                                            ' but is not passed.
                                                                                                            docalculations808(txtPolicyNumber.Text, CDbl(txtModalPremium.Text), CInt(cmbPolTerm.Text), CInt(cmbPPT.Text), ComboMode.Text,
                                                                                                                              xDOC)
                                                                                                        End If
                                                                                                    Else
                                                                                                        MsgBox("Date of Birth invalid.", vbInformation, m.strCompany)
                                                                                                        skipValidateIssAge = True

                                                                                                    End If
                                                                                                Else
                                                                                                    ' As for plans 805 and 806, this failed validation
                                                                                                    ' clears DataErrorBit at once, because no flag holds
                                                                                                    ' it for the clean-up.
                                                                                                    DataErrorBit = False
                                                                                                    skipValidateIssAge = True

                                                                                                End If
                                                                                            End If
                                                                                            If MOD808Error = False Then
                                                                                                If skipValidateIssAge = False Then
                                                                                                    ' Plan 809 repeats the 805 checks and date fields.
                                                                                                    ' Its calculation also takes the sum assured,
                                                                                                    ' converted with CDbl.
                                                                                                    If cmbPlanCode.Text = "809" Then
                                                                                                        Dim tempFUP As String = ""
                                                                                                        Dim tempDOC As String = ""
                                                                                                        DataErrorBit = False
                                                                                                        ValidateFields14()
                                                                                                        If DataErrorBit = False Then
                                                                                                            tempDOC = ""
                                                                                                            tempFUP = ""
                                                                                                            tempFUP = Mid(FUPdate.Text, 4, 2)
                                                                                                            If tempFUP.Length < 2 Then
                                                                                                                tempFUP = "0" & tempFUP
                                                                                                            End If
                                                                                                            xFUP = tempFUP & "/" & Mid(FUPdate.Text, 7, 4)
                                                                                                            tempDOC = Mid(DOCdate.Text, 1, 2)
                                                                                                            If tempDOC.Length < 2 Then
                                                                                                                tempDOC = "0" & tempDOC
                                                                                                            End If
                                                                                                            tempFUP = Mid(DOCdate.Text, 4, 2)
                                                                                                            If tempFUP.Length < 2 Then
                                                                                                                tempFUP = "0" & tempFUP
                                                                                                            End If
                                                                                                            xDOC = tempDOC & "/" & tempFUP & "/" & Mid(DOCdate.Text, 7, 4)
                                                                                                            If Not (Mid(DOBdate.Text, 1, 2) = "" Or Mid(DOBdate.Text, 4, 2) = "" Or Mid(DOBdate.Text, 7, 4) = "" Or
                                                                                                                Val(Mid(DOBdate.Text, 1, 2)) = 0 Or Val(Mid(DOBdate.Text, 4, 2)) = 0 Or Val(Mid(DOBdate.Text, 7, 4)) = 0) Then
                                                                                                                MOD809Error = txtModalPremium.Text = "" Or Not IsNumeric(txtModalPremium.Text) Or Val(txtModalPremium.Text) = 0
                                                                                                                If MOD809Error = False Then
                                                                                                                    Dim xDOB As String = Mid(DOBdate.Text, 1, 2) & "/" & Mid(DOBdate.Text, 4, 2) & "/" & Mid(DOBdate.Text, 7, 4)
                                                                                                                    DOBdd805 = Val(Mid(DOBdate.Text, 1, 2))
                                                                                                                    DOBmm805 = Val(Mid(DOBdate.Text, 4, 2))
                                                                                                                    DOByyyy805 = Val(Mid(DOBdate.Text, 7, 4))
                                                                                                                    DOCdd805 = Val(tempDOC)
                                                                                                                    DOCmm805 = Val(tempFUP)
                                                                                                                    DOCyyyy805 = Val(Mid(DOCdate.Text, 7, 4))
                                                                                                                    CalEntryAge805()
                                                                                                                    ' Passes the sum assured as well as the premium, so
                                                                                                                    ' txtSA.Text must also convert with CDbl. Only the
                                                                                                                    ' premium was tested with IsNumeric beforehand.
                                                                                                                    docalculations809(txtPolicyNumber.Text, CDbl(txtModalPremium.Text), CInt(cmbPolTerm.Text), CInt(cmbPPT.Text), ComboMode.Text,
                                                                                                                        xDOC, CDbl(txtSA.Text))
                                                                                                                End If
                                                                                                            Else
                                                                                                                MsgBox("Date of Birth invalid.", vbInformation, m.strCompany)
                                                                                                                skipValidateIssAge = True

                                                                                                            End If
                                                                                                        Else
                                                                                                            DataErrorBit = False
                                                                                                            skipValidateIssAge = True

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

        ' The clean-up for later plans runs only when none of these earlier blocks failed. A later
        ' flag can only be True when all of them are False, because the later blocks are nested
        ' below these.
        If MOD154Error = False And MOD165Error = False And MOD133Error = False And MOD088Error = False And
            MOD048Error = False And MOD102Error = False And MOD014Error = False Then
            ' At most one of the three premium flags can be True in a run, since each belongs to a
            ' different plan code. The matching one shows "Modal Premium invalid." and moves focus
            ' to the premium box so it can be corrected.
            If MOD809Error = True Then
                MOD809Error = False
                MsgBox("Modal Premium invalid.", vbInformation, m.strCompany)
                txtModalPremium.Focus()
                skipValidateIssAge = True
            End If
            If MOD808Error = True Then
                MOD808Error = False
                MsgBox("Modal Premium invalid.", vbInformation, m.strCompany)
                txtModalPremium.Focus()
                skipValidateIssAge = True
            End If
            If MOD805Error = True Then
                MOD805Error = False
                MsgBox("Modal Premium invalid.", vbInformation, m.strCompany)
                txtModalPremium.Focus()
                skipValidateIssAge = True
            End If
            ' Each later plan's flag is cleared together with DataErrorBit. This leaves
            ' DataErrorBit False after a failed validation, so the next call of any validator
            ' starts clean.
            If MOD008Error = False Then
                If MOD149Error = True Then
                    MOD149Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD123Error = True Then
                    MOD123Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD106Error = True Then
                    MOD106Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD103Error = True Then
                    MOD103Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD102bError = True Then
                    MOD102bError = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD075Error = True Then
                    MOD075Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD174Error = True Then
                    MOD174Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD179Error = True Then
                    MOD179Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD178bError = True Then
                    MOD178bError = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
                If MOD178Error = True Then
                    MOD178Error = False
                    DataErrorBit = False
                    skipValidateIssAge = True
                End If
            End If
        End If

        ' Clears the flags of the earlier plans and the DataErrorBit each left set. Plans 154, 165
        ' and 133 also raise skipValidateIssAge. The plan 88, 48, 102, 14, 8 and 5 flags are
        ' cleared without touching it.
        If MOD154Error = True Then
            MOD154Error = False
            DataErrorBit = False
            skipValidateIssAge = True
        End If
        If MOD165Error = True Then
            MOD165Error = False
            DataErrorBit = False
            skipValidateIssAge = True
        End If
        If MOD133Error = True Then
            MOD133Error = False
            DataErrorBit = False
            skipValidateIssAge = True
        End If
        If MOD088Error = True Then
            MOD088Error = False
            DataErrorBit = False
        End If
        If MOD048Error = True Then
            MOD048Error = False
            DataErrorBit = False
        End If
        If MOD102Error = True Then
            MOD102Error = False
            DataErrorBit = False
        End If
        If MOD014Error = True Then
            MOD014Error = False
            DataErrorBit = False
        End If
        If MOD008Error = True Then
            MOD008Error = False
            DataErrorBit = False
        End If
        If MOD005Error = True Then
            MOD005Error = False
            DataErrorBit = False
        End If
        skipValidateIssAge = False
    End Sub

End Class
