' Validates the premium-calculator form and hands it to a per-plan calculation routine chosen by
' the text of txtPlanCode. CalPremium first stops with a message on a blank plan code, policy
' term, PPT or mode, or on a date of commencement before the current financial year. It then
' applies plan-specific sum-assured limits and input checks. Most errors found deep in the nested
' checks are only recorded in Boolean flags, and the Do loop at the end turns each raised flag
' into a message and a focus change. Many plan routines are followed by doTempStore, and the
' generic plans also fill the grid through FillGrid.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form
#Region "Calculate Premium"
    ''' <summary>
    ''' Reads the form controls and the shared object m and returns nothing. Callers see the outcome
    ''' only through the text boxes, radio buttons and labels it writes, and through the message
    ''' boxes it shows.
    ''' </summary>
    Private Sub CalPremium()
        ' Each flag gates the nested Ifs below. Once a flag is True the rest of the calculation is
        ' skipped, and the flag is handled in the final Do loop. PPT_Not_1 and ModeSingle are not
        ' assigned before use, so they start False, the default for a local Boolean. t is set True
        ' whenever a check fails: it skips later steps and keeps the final loop running for
        ' another pass.
        Dim Mode_Single1, PPT_Not_1, MODE_NOT_SINGLE, MODE_NOT_SINGLE1, sa_blank, prm_blank, maturityamount_blank, mat_blank, t, ModeSingle As Boolean

        Mode_Single1 = False
        MODE_NOT_SINGLE = False
        MODE_NOT_SINGLE1 = False
        sa_blank = False
        prm_blank = False
        maturityamount_blank = False
        t = False
        mat_blank = False
        Dim curYear As Integer
        Dim currentYear, strDocYear, tempCuryear, tempDocyear, DocMonthNo, DocDateNo As String
        Dim DiffSa As Boolean
        DiffSa = False
        Dim bonusblank As Boolean
        bonusblank = False
        ' The three required-field checks run in order and return at the first blank one, so only
        ' one message is shown and focus lands on that control.
        If txtPlanCode.Text = "" Then
            MsgBox("Plan Code can't be left Blank", MsgBoxStyle.Information, m.strCompany)
            txtPlanCode.Focus()
            Return
        End If

        If ComboPolTerm.Text = "" Then
            MsgBox("Policy Term can't be left Blank", MsgBoxStyle.Information, m.strCompany)
            ComboPolTerm.Focus()
            Return
        End If

        If ComboPPT.Text = "" Then
            MsgBox("Premium Payment Term can't be left Blank", MsgBoxStyle.Information, m.strCompany)
            ComboPPT.Focus()
            Return
        End If

        ' A blank mode is reported in the Else. Otherwise the date of commencement is checked.
        ' txtDOC is sliced by position as dd/mm/yyyy, so it must hold a two-digit day and month
        ' and a four-digit year for the check to mean anything.
        If ComboMode.Text <> "" Then
            strDocYear = Mid(txtDOC.Text, 7, 4)
            DocMonthNo = Mid(txtDOC.Text, 4, 2)
            DocDateNo = Mid(txtDOC.Text, 1, 2)
            currentYear = ""
            ' These are the month and day of the threshold date, so the threshold is 1 April of
            ' curYear.
            tempCuryear = "04"
            tempDocyear = "01"
            ' The financial year starts on 1 April. From January to March it began in the previous
            ' calendar year, so curYear is Today.Year - 1; from April onward it is Today.Year.
            If Today.Month <= 3 Then
                curYear = Today.Year - 1
                currentYear = curYear.ToString()
            Else
                curYear = Today.Year
                currentYear = curYear.ToString()
            End If
            ' Both sides are eight-character yyyymmdd strings, so the text comparison orders them
            ' like dates. Example: with today in February of year Y, the threshold is "(Y-1)0401".
            ' A DOC of 15/03/(Y-1) gives "(Y-1)0315", which sorts lower and is rejected with a
            ' Return.
            If strDocYear & DocMonthNo & DocDateNo < currentYear & tempCuryear & tempDocyear Then
                MsgBox("DOC not in the current Financial Year!", MsgBoxStyle.Information, m.strCompany)
                Return
            End If
        Else
            MsgBox("Mode can't be left Blank", MsgBoxStyle.Information, m.strCompany)
            ComboMode.Focus()
            Return
        End If
        ' For these nine plan codes, when the sum assured is the chosen input, it is rounded and
        ' checked against plan limits read from PlanDB before anything else runs.
        If txtPlanCode.Text = "811" Or txtPlanCode.Text = "902" Or txtPlanCode.Text = "903" Or txtPlanCode.Text = "810" Or txtPlanCode.Text = "805" Or txtPlanCode.Text = "806" Or txtPlanCode.Text = "165" Or txtPlanCode.Text = "825" Or txtPlanCode.Text = "913" Then
            If RadioSA.Checked = True Then
                Dim bw As Long
                ' bw comes from PlanDB.inmultiple for this plan and is used as the step that the
                ' sum assured must be a multiple of.
                bw = perfectDBnew.PlanDB.inmultiple(txtPlanCode.Text)

                ' Rounds down, never up. With bw = 5000 and SA 123456, 123456 Mod 5000 = 3456, so
                ' txtSA becomes 120000 and the message is shown.
                If Val(txtSA.Text) Mod bw > 0 Then
                    txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text)) Mod bw
                    MsgBox("SA made multiple of " & bw.ToString & ".", MsgBoxStyle.Information, m.strCompany)
                End If
                ' The minimum test runs on the already-rounded value, so rounding can push an
                ' entry below the minimum. A value above the maximum only sets DiffSa; the message
                ' for it is shown in the final loop.
                If (Val(txtSA.Text) < perfectDBnew.PlanDB.MinimumTSa(txtPlanCode.Text)) = False Then
                    DiffSa = Val(txtSA.Text) > perfectDBnew.PlanDB.MaximumSa(txtPlanCode.Text)
                    If DiffSa = False Then
                    End If
                Else
                    MsgBox("Sum Assured less than " & perfectDBnew.PlanDB.MinimumTSa(txtPlanCode.Text) & " which is minimum sa for the plan", MsgBoxStyle.Information, m.strCompany)
                    ' t = True skips all calculation below. The final loop then finds no flag and
                    ' ends in its Else.
                    t = True
                End If
            End If
        End If
        ' A sum assured above the plan maximum skips every calculation; only the maximum message
        ' in the final loop is shown.
        If DiffSa = False Then
            If t = False Then
                If txtPlanCode.Text = "913" Then
                    ' For plan 913 with the maturity radio selected, this flag sends control past
                    ' the whole calculation chain to the maturity branch of the final loop. That
                    ' branch rounds the amount and calls calAllValues913fromMatSA.
                    maturityamount_blank = RadioMat.Checked
                End If
                If maturityamount_blank = False Then
                    ' Plans 165 and 825 force the sum-assured radio on and the other two off
                    ' before their input check, whatever the user selected.
                    If txtPlanCode.Text = "165" Then
                        RadioSA.Checked = True
                        RadioPrm.Checked = False
                        RadioMat.Checked = False
                    End If
                    If txtPlanCode.Text = "165" Then
                        ' For 165 and 825 an empty txtBonusRate is reported as a missing monthly
                        ' premium, and t = True then blocks the rest of the calculation.
                        If txtBonusRate.Text <> "" Then
                            bonusblank = (txtBonusRate.Text = "")
                        Else
                            MsgBox("Please Enter Monthly Premium Amount", MsgBoxStyle.Information, m.strCompany)
                            txtBonusRate.Focus()
                            t = True
                        End If
                    End If

                    If txtPlanCode.Text = "825" Then
                        RadioSA.Checked = True
                        RadioPrm.Checked = False
                        RadioMat.Checked = False
                    End If
                    If txtPlanCode.Text = "825" Then
                        If txtBonusRate.Text <> "" Then
                            bonusblank = (txtBonusRate.Text = "")
                        Else
                            MsgBox("Please Enter Monthly Premium Amount", MsgBoxStyle.Information, m.strCompany)
                            txtBonusRate.Focus()
                            t = True
                        End If
                    End If

                    If bonusblank = False Then
                        If t = False Then
                            ' Plan 136 skips this whole block and goes to the outermost Else,
                            ' which selects the sum-assured radio and calls calAllValues136.
                            If txtPlanCode.Text <> "136" Then
                                ' The subsequent-premium and payment-on-death fields are hidden
                                ' before any plan routine runs; plan 186 turns LblSubsPrm and
                                ' txtSubsPrm back on further down.
                                LblSubsPrm.Visible = False
                                txtSubsPrm.Visible = False
                                LblPaymentOnDeath.Visible = False
                                txtPaymentOnDeath.Visible = False

                                ' The three assumed rates are copied onto m before any per-plan
                                ' routine runs. Val turns blank or non-numeric text into 0, so an
                                ' empty rate box gives 0, not an error.
                                m.AssumedBonusRate = Val(txtBonusRate.Text)
                                m.AssumedFAB = Val(txtFABrate.Text)
                                m.AssumedLA = Val(txtLArate.Text)
                                ' Plans matched in this chain bypass the generic SA, premium and
                                ' maturity numeric checks and the PPT and mode checks further
                                ' down, and each calls its own routine. Some then call
                                ' doTempStore, while 167, 802, 811, 805, 806, 807 and 809 do not.
                                If txtPlanCode.Text = "165" Then
                                    RadioSA.Checked = True
                                    RadioPrm.Checked = False
                                    RadioMat.Checked = False
                                    calSAfromPRM165()
                                    doTempStore()
                                ElseIf txtPlanCode.Text = "825" Then
                                    RadioSA.Checked = True
                                    RadioPrm.Checked = False
                                    RadioMat.Checked = False
                                    calSAfromPRM825()
                                    doTempStore()
                                ElseIf txtPlanCode.Text = "167" Then

                                    RadioSA.Checked = True
                                    RadioPrm.Checked = False
                                    RadioMat.Checked = False

                                    CalAllValues167()
                                ElseIf txtPlanCode.Text = "168" Then

                                    RadioSA.Checked = True
                                    RadioPrm.Checked = False
                                    RadioMat.Checked = False
                                    CalAllValues168()

                                    doTempStore()
                                ElseIf (txtPlanCode.Text = "171") Then

                                    ' For 171, 175 and 816 the FAB option is unticked and its rate
                                    ' box disabled before calculation. Only 171 keeps the bonus
                                    ' rate box enabled.
                                    CBIncludeFAB.Checked = False
                                    txtFABrate.Enabled = False
                                    txtBonusRate.Enabled = True
                                    calAllValues171()

                                    doTempStore()

                                ElseIf txtPlanCode.Text = "175" Then

                                    CBIncludeFAB.Checked = False
                                    txtFABrate.Enabled = False
                                    txtBonusRate.Enabled = False
                                    calAllValues175()
                                    doTempStore()

                                ElseIf txtPlanCode.Text = "816" Then

                                    CBIncludeFAB.Checked = False
                                    txtFABrate.Enabled = False
                                    txtBonusRate.Enabled = False
                                    calAllValues816()
                                    doTempStore()
                                ElseIf txtPlanCode.Text = "802" Then

                                    calAllValues802()

                                ElseIf txtPlanCode.Text = "811" Then
                                    calAllValues811()

                                ElseIf txtPlanCode.Text = "805" Then
                                    calALLvalues805()
                                ElseIf txtPlanCode.Text = "806" Then
                                    calALLvalues806()
                                ElseIf txtPlanCode.Text = "807" Then
                                    ' 807 and 809 also disable the FAB and bonus rate boxes but
                                    ' enable the LA rate box; 809 also ticks cbLA.
                                    CBIncludeFAB.Checked = False
                                    txtFABrate.Enabled = False
                                    txtBonusRate.Enabled = False
                                    txtLArate.Enabled = True
                                    CalAllValues807()
                                ElseIf txtPlanCode.Text = "809" Then
                                    CBIncludeFAB.Checked = False
                                    txtFABrate.Enabled = False
                                    txtBonusRate.Enabled = False
                                    cbLA.CheckState = CheckState.Checked
                                    txtLArate.Enabled = True
                                    CalAllValues809()
                                ElseIf txtPlanCode.Text <> "812" Then
                                    ' Only the input chosen by the radio buttons is checked. Blank
                                    ' text is reported at once and sets t. Text that is present
                                    ' but not numeric sets sa_blank, whose "Sum Assured invalid"
                                    ' message comes from the final loop.
                                    If RadioSA.Checked = True Then
                                        If txtSA.Text <> "" Then
                                            sa_blank = Not IsNumeric(txtSA.Text)
                                        Else
                                            MsgBox("Sum Assured Blank", MsgBoxStyle.Information, m.strCompany)
                                            txtSA.Focus()
                                            t = True
                                        End If
                                    End If
                                    If sa_blank = False Then
                                        If t = False Then
                                            ' The premium box gets the same blank and numeric
                                            ' checks when premium is the chosen input.
                                            If RadioPrm.Checked = True Then
                                                If txtPrm.Text <> "" Then
                                                    prm_blank = Not IsNumeric(txtPrm.Text)
                                                Else
                                                    MsgBox("Premium Blank", MsgBoxStyle.Information, m.strCompany)
                                                    txtPrm.Focus()
                                                    t = True
                                                End If
                                            End If
                                            If prm_blank = False Then
                                                If t = False Then
                                                    ' The maturity amount box gets the same blank and
                                                    ' numeric checks when it is the chosen input.
                                                    If RadioMat.Checked = True Then
                                                        If txtMatAmt.Text <> "" Then
                                                            mat_blank = Not IsNumeric(txtMatAmt.Text)
                                                        Else
                                                            MsgBox("Maturity Amount Blank", MsgBoxStyle.Information, m.strCompany)
                                                            txtMatAmt.Focus()
                                                            t = True

                                                        End If
                                                    End If
                                                    If mat_blank = False Then
                                                        If t = False Then
                                                            ' With PPT 1 the mode must start with "S". Any mode
                                                            ' not starting with "S" sets MODE_NOT_SINGLE1, which
                                                            ' skips the calculation and leads to a "PPT and Mode
                                                            ' mismatch" message in the final loop.
                                                            If Val(ComboPPT.Text) = 1 Then
                                                                MODE_NOT_SINGLE1 = (Mid(ComboMode.Text, 1, 1) <> "S")
                                                            End If

                                                            If MODE_NOT_SINGLE1 = False Then
                                                                ' With PPT above 1, a mode starting with "S" sets
                                                                ' MODE_NOT_SINGLE. Example: PPT 5 with mode "Single"
                                                                ' gives True. A PPT of 0 or non-numeric text (Val
                                                                ' gives 0) triggers neither check.
                                                                If Val(ComboPPT.Text) > 1 Then
                                                                    MODE_NOT_SINGLE = (Mid(ComboMode.Text, 1, 1) = "S")
                                                                End If
                                                                If MODE_NOT_SINGLE = False Then
                                                                    If txtPlanCode.Text = "2" Then
                                                                        CalAllValues002()
                                                                    ElseIf txtPlanCode.Text = "5" Then
                                                                        CalAllValues005()
                                                                    ElseIf txtPlanCode.Text = "8" Then
                                                                        CalAllValues008()
                                                                    ElseIf txtPlanCode.Text = "114" Then
                                                                        CalAllValues114()
                                                                    ElseIf txtPlanCode.Text = "41" Then

                                                                        ' Plans 41 and 50 clamp the sum assured into
                                                                        ' 50000..10000000 by rewriting txtSA, so 30000
                                                                        ' becomes 50000, and then calculate. These messages
                                                                        ' use MsgBox without the m.strCompany title.
                                                                        If Val(txtSA.Text) < 50000 Then
                                                                            txtSA.Text = "50000"
                                                                            MsgBox("SA entered was less than the minimum allowed. Modified.")
                                                                        End If
                                                                        If Val(txtSA.Text) > 10000000 Then
                                                                            txtSA.Text = "10000000"
                                                                            MsgBox("SA entered was more than the maximum allowed. Modified.")
                                                                        End If

                                                                        CalAllValues41()
                                                                        doTempStore()
                                                                    ElseIf txtPlanCode.Text = "50" Then

                                                                        If Val(txtSA.Text) < 50000 Then
                                                                            txtSA.Text = "50000"
                                                                            MsgBox("SA entered was less than the minimum allowed. Modified.")
                                                                        End If
                                                                        If Val(txtSA.Text) > 10000000 Then
                                                                            txtSA.Text = "10000000"
                                                                            MsgBox("SA entered was more than the maximum allowed. Modified.")
                                                                        End If

                                                                        CalAllValues50()
                                                                        doTempStore()
                                                                    ElseIf txtPlanCode.Text = "43" Then
                                                                        Calprm43()
                                                                    ElseIf txtPlanCode.Text = "164" Then '164
                                                                        Calprm164()
                                                                        FILLGRID164()
                                                                    ElseIf txtPlanCode.Text = "822" Then '822
                                                                        calAllValues822()
                                                                    ElseIf txtPlanCode.Text = "823" Then '823
                                                                        calAllValues823()

                                                                    ElseIf txtPlanCode.Text = "817" Then '817
                                                                        calAllValues817()
                                                                    ElseIf txtPlanCode.Text <> "190" Then
                                                                        ' The subsequent premium label and box are shown
                                                                        ' only for plan 186 and hidden for every other code
                                                                        ' reaching this point.
                                                                        If txtPlanCode.Text <> "186" Then
                                                                            LblSubsPrm.Visible = False
                                                                            txtSubsPrm.Visible = False
                                                                        Else
                                                                            LblSubsPrm.Visible = True
                                                                            txtSubsPrm.Visible = True
                                                                        End If
                                                                        If txtPlanCode.Text = "165" Then
                                                                            calSAfromPRM165()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "149" Then
                                                                            CalAllValues149()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "815" Then
                                                                            CalAllValues815()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "75" Or txtPlanCode.Text = "075" Then '75
                                                                            CalAllValues075()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "814" Or txtPlanCode.Text = "820" Or txtPlanCode.Text = "821" Then
                                                                            CalAllValues814820821()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "818" Or txtPlanCode.Text = "820" Or txtPlanCode.Text = "821" Then '818
                                                                            CalAllValues818()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "189" Then
                                                                            CalAllValues189()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "93" Or txtPlanCode.Text = "093" Then
                                                                            CalAllValues093()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "102" Then
                                                                            CalAllValues102()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "159" Then
                                                                            CalAllValues159()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "106" Then
                                                                            CalAllValues106()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "107" Then
                                                                            CalAllValues107()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "108" Then
                                                                            CalAllValues108()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "178" Then
                                                                            CalAllValues178()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "179" Then
                                                                            CalAllValues179()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "192" Then
                                                                            CalAllValues192()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "184" Or txtPlanCode.Text = "185" Then

                                                                            ' For 184 and 185 the maturity radio is turned off
                                                                            ' and disabled, the sum assured becomes the input,
                                                                            ' and LblSubsPrm is relabelled and shown before
                                                                            ' calculation.
                                                                            RadioMat.Checked = False
                                                                            RadioMat.Enabled = False
                                                                            RadioSA.Enabled = True
                                                                            RadioSA.Checked = True
                                                                            LblSubsPrm.Text = "Including SB payments"
                                                                            LblSubsPrm.Visible = True
                                                                            LblSubsPrm.ForeColor = Color.Black
                                                                            CalAllValues184185()
                                                                            doTempStore()
                                                                        ElseIf txtPlanCode.Text = "186" Then
                                                                            ' Plan 186 also disables maturity input but leaves
                                                                            ' the other radios as the user set them, and it does
                                                                            ' not call doTempStore.
                                                                            RadioMat.Checked = False
                                                                            RadioMat.Enabled = False
                                                                            CalAllValues186()
                                                                        ElseIf txtPlanCode.Text = "162" Then
                                                                            ' Plan 162 compares the mode with the exact text
                                                                            ' "Single". Single with a PPT other than 1 sets
                                                                            ' Mode_Single1, and any other mode with PPT 1 sets
                                                                            ' ModeSingle. Either flag skips CalAllValues162 and,
                                                                            ' in the final loop, only moves focus to ComboPPT.
                                                                            If ComboMode.Text <> "" Then
                                                                                If ComboMode.Text = "Single" Then
                                                                                    Mode_Single1 = (Val(ComboPPT.Text) <> 1)
                                                                                End If
                                                                                If Mode_Single1 = False Then
                                                                                    If ComboMode.Text <> "Single" Then
                                                                                        ModeSingle = (Val(ComboPPT.Text) = 1)
                                                                                    End If
                                                                                    If ModeSingle = False Then
                                                                                        CalAllValues162()
                                                                                        doTempStore()
                                                                                    End If
                                                                                End If
                                                                            Else
                                                                                MsgBox("Pl.Select Mode", MsgBoxStyle.Information, m.strCompany)
                                                                                ComboMode.Focus()
                                                                            End If

                                                                        Else
                                                                            ' In the generic path, a "Single" mode with a PPT
                                                                            ' other than 1 sets PPT_Not_1 and skips the
                                                                            ' calculation. Otherwise the chosen radio decides
                                                                            ' the order. Premium gives SA then maturity; SA
                                                                            ' gives premium then maturity; maturity gives SA
                                                                            ' then premium.
                                                                            If ComboMode.Text <> "" Then
                                                                                If ComboMode.Text = "Single" Then
                                                                                    PPT_Not_1 = (Val(ComboPPT.Text) <> 1)
                                                                                End If
                                                                                If PPT_Not_1 = False Then
                                                                                    If RadioPrm.Checked = True Then
                                                                                        CalSAfromPRM()
                                                                                        CalMaturityAmount()
                                                                                    End If
                                                                                    If RadioSA.Checked = True Then
                                                                                        Calprm()
                                                                                        CalMaturityAmount()

                                                                                    End If
                                                                                    If RadioMat.Checked = True Then
                                                                                        CalSAfromMatVal()
                                                                                        ' When CalSAfromMatVal leaves all three boxes at
                                                                                        ' "0", the Sub exits at once. No premium
                                                                                        ' calculation, grid fill, doTempStore or final loop
                                                                                        ' runs.
                                                                                        If txtSA.Text = "0" And txtPrm.Text = "0" And txtMatAmt.Text = "0" Then

                                                                                            Exit Sub
                                                                                        End If
                                                                                        Calprm()
                                                                                    End If
                                                                                    ' FillGrid and doTempStore run after whichever pair
                                                                                    ' of calculations was done for the chosen input.
                                                                                    FillGrid()
                                                                                    doTempStore()


                                                                                End If
                                                                            Else
                                                                                MsgBox("Pl.Select Mode", MsgBoxStyle.Information, m.strCompany)
                                                                                ComboMode.Focus()
                                                                            End If

                                                                        End If
                                                                    Else
                                                                        Calprm190()
                                                                        FILLGRID190()
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Plan 812 enables the FAB option and rate box, unticks and
                                    ' disables cbLA and CB_SO, and disables ComboSetOption. It
                                    ' then calls CalAllValues812.
                                    CBIncludeFAB.Enabled = True
                                    txtFABrate.Enabled = True
                                    cbLA.Enabled = False
                                    cbLA.CheckState = CheckState.Unchecked
                                    CB_SO.Enabled = False
                                    CB_SO.CheckState = CheckState.Unchecked
                                    ComboSetOption.Enabled = False
                                    CalAllValues812()
                                End If
                            Else
                                ' Plan 136 always works from the sum-assured radio, whatever the
                                ' user selected.
                                RadioSA.Checked = True
                                RadioPrm.Checked = False
                                RadioMat.Checked = False
                                calAllValues136()
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The loop reports at most one flag per pass, in the fixed order below, and clears each
        ' flag it handles. Branches that set t = True force another pass, so several raised flags
        ' can be reported one after another. A pass that finds no flag reaches the Else, sets t =
        ' False and ends the loop.
        Do 'PPT and MODE mismatch
            ' The three PPT and mode flags set by plan 162 and the generic path only move focus to
            ' ComboPPT; no message is shown for them.
            If Mode_Single1 = True Then
                Mode_Single1 = False
                ComboPPT.Focus()
                t = True
            ElseIf ModeSingle = True Then
                ModeSingle = False
                ComboPPT.Focus()
                t = True
            ElseIf PPT_Not_1 = True Then
                PPT_Not_1 = False
                ComboPPT.Focus()
                t = True
            ElseIf MODE_NOT_SINGLE1 = True Then
                MODE_NOT_SINGLE1 = False
                MsgBox("PPT and Mode mismatch", MsgBoxStyle.Information, m.strCompany)
                ComboPPT.Focus()
                t = True
            ElseIf MODE_NOT_SINGLE = True Then
                MODE_NOT_SINGLE = False
                MsgBox("PPT and Mode mismatch", MsgBoxStyle.Information, m.strCompany)
                ComboPPT.Focus()
                t = True
            ElseIf sa_blank = True Then
                sa_blank = False
                MsgBox("Sum Assured invalid", MsgBoxStyle.Information, m.strCompany)
                txtSA.Focus()
            ElseIf prm_blank = True Then
                prm_blank = False
                MsgBox("Premium invalid", MsgBoxStyle.Information, m.strCompany)
                txtPrm.Focus()
            ElseIf mat_blank = True Then
                mat_blank = False
                MsgBox("Maturity Amount invalid", MsgBoxStyle.Information, m.strCompany)
                txtMatAmt.Focus()
                t = True
            ElseIf bonusblank = True Then
                bonusblank = False
                MsgBox("Please Enter Projected Bonus Rate", MsgBoxStyle.Information, m.strCompany)
                txtBonusRate.Focus()
                t = True
            ElseIf maturityamount_blank = True Then
                maturityamount_blank = False
                If Not (txtMatAmt.Text = "" Or Not IsNumeric(txtMatAmt.Text)) Then
                    If Val(txtMatAmt.Text) Mod 5000 > 0 Then
                        txtMatAmt.Text = Val(txtMatAmt.Text) - Val(txtMatAmt.Text) Mod 5000
                        If Val(txtMatAmt.Text) < 60000 Then
                            txtMatAmt.Text = "60000"
                        End If
                        MsgBox("Maturity Amount not multiple of 5000. Has been made multiple of 5000.", MsgBoxStyle.Information, m.strCompany)
                    Else
                        If Val(txtMatAmt.Text) < 60000 Then
                            txtMatAmt.Text = "60000"
                            MsgBox("Maturity Amount made 60000 which is minimum required.", MsgBoxStyle.Information, m.strCompany)
                        End If
                    End If
                    calAllValues913fromMatSA()
                    ' t = True sets up one more pass, which reaches the Else and ends the loop.
                    t = True
                Else
                    MsgBox("Maturity Amount is invalid", MsgBoxStyle.Information, m.strCompany)
                    t = True
                End If
            ElseIf DiffSa = True Then
                DiffSa = False
                ' The maximum is read again from PlanDB to build the message.
                MsgBox("Sum Assured more than " & perfectDBnew.PlanDB.MaximumSa(txtPlanCode.Text) & " which is maximum sa for the plan", MsgBoxStyle.Information, m.strCompany)
            Else
                ' Reached when no flag is left, either on the first pass or after earlier passes
                ' have cleared them.
                t = False
            End If
        Loop Until t = False
    End Sub
#End Region
End Class
