' Resets the plan-entry controls of the Mainpr form and then reshapes them for the plan code typed
' into txtPlanCode, all inside the one method InsertDataInForm. The reset clears amounts and
' rates, writes the text "0" into a block of D1 cells, restores default captions and visibility,
' and loads a five-entry mode list. A long If chain then runs one branch per plan code, filling
' the policy-term and premium-term lists, the allowed modes, the radio-button basis and which rate
' boxes are open. Plans that need a second life assured set one of eight flags from whether txtLA2
' is hidden, and a closing block reveals the second-life fields in the layout for whichever flag
' came out True.
Imports Perfect_Agent_Plus.Agent_DB
Imports System.Data.SQLite
Imports System.Management
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Math
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The plan code is read once into strplancode149, and every branch compares that saved text
    ''' rather than the box. So the Val(...).ToString written back into txtPlanCode, which turns
    ''' "041" into "41", never changes which branch runs during this call. Each of the eight Boolean
    ''' flags is assigned only inside its own plan's branch, so at most one is True when the closing
    ''' block chooses a layout. A code that matches no branch gets only the reset, and txtPlanCode
    ''' then keeps the text as typed.
    ''' </summary>
    Private Sub InsertDataInForm()


        Dim strplancode149 As String = txtPlanCode.Text
        ' strAjeLA149 is assigned only in the 807 branch and staje only in the 089 branch. Each
        ' becomes True when txtLA2 is hidden at that moment, and that later makes the closing
        ' block reveal the second-life fields for that plan.
        Dim strAjeLA149 As Boolean = False
        Dim staje As Boolean = False
        ' aje184 is assigned in the 184/185 branch, aje136 in 136, aje159 in 159, aje102 in 102,
        ' aje050 in 050 and aje041 in 041. Every later plan test is nested inside an If that
        ' requires the earlier flag to be False. Once one of these turns True, the remaining tests
        ' are skipped and control goes straight to the closing block.
        Dim aje184 As Boolean = False
        Dim aje136 As Boolean = False
        Dim aje159 As Boolean = False
        Dim aje102 As Boolean = False
        Dim aje050 As Boolean = False
        Dim aje041 As Boolean = False
        ' btnCalAg is called before any control is reset, so it sees the form as the previous plan
        ' left it rather than the cleared state set up below.
        btnCalAg()
        m.Plan149ACCsa = 0
        ' The three basis radio buttons are re-enabled on every call because plans such as 189,
        ' 136, 114, 149, 168 and 913 disable some of them. Without this, a plan chosen afterwards
        ' would keep those buttons greyed out.
        RadioSA.Enabled = True
        RadioPrm.Enabled = True
        RadioMat.Enabled = True
        btnAboutLA.Visible = False
        m.ParentNameWhenLAMinor = ""
        ' loyaltyPercentage starts hidden. 805, 806, 825, 165 and the 807 arm of the closing block
        ' show it, and 184/185 hide it again explicitly.
        loyaltyPercentage.Visible = False
        ' The 184/185 branch renames Label4 to "Maturity Age", and restoring "Policy Term" here
        ' undoes that for any plan chosen next.
        RadioMat.Text = "Mat.Amt."
        Label4.Text = "Policy Term"
        ' The beneficiary controls are shown here, and no branch below hides them.
        txtBeneficiary.Visible = True
        ComboBen.Visible = True
        Label8.Visible = True
        ' MakeIRRVISIble, btnShowAddlFields and txtDBR are shown here, and no branch below hides
        ' them. Plan 136 also writes "60" into txtDBR.
        MakeIRRVISIble.Visible = True
        btnShowAddlFields.Visible = True
        txtDBR.Visible = True
        ' The fund-type controls start hidden. 802 and 811 show them with their own item lists,
        ' while 805 and 806 fill the list but leave it hidden.
        lblFundType.Visible = False
        ComboFundType.Visible = False
        txtPrm.Text = ""
        txtSA.Text = ""
        txtMatAmt.Text = ""
        ' txtSubsPrm starts as "0" and hidden. Plans 149 and 815 show it under a caption about an
        ' existing sum assured, so every other plan falls back to this hidden zero.
        LblSubsPrm.Text = "Subsequent Prm"
        txtSubsPrm.Text = "0"
        txtSubsPrm.Visible = False
        LblSubsPrm.Visible = False
        LblPaymentOnDeath.Left = 707
        LblSubsPrm.Left = 707
        LblPaymentOnDeath.Visible = False
        RadioPrm.Enabled = True
        RadioMat.Enabled = True
        ' The settlement-option controls start disabled here. Many branches later call
        ' EnableSettlementOption, and several fixed-term plans set both controls disabled again
        ' themselves.
        CB_SO.Enabled = False
        ComboSetOption.Enabled = False
        ' chBDint and txtBDI are re-enabled because 805, 806, 802, 811 and 114 disable them. This
        ' reset is the only place in the method that turns them back on.
        chBDint.Enabled = True
        txtBDI.Enabled = True
        ' Plan 114 renames this box "Terminal Addn.", so the default caption "FAB" is put back on
        ' each call.
        CBIncludeFAB.Text = "FAB"
        ' Only the displayed text of the term and premium-term combos is cleared here; their item
        ' lists are not. Each branch clears and refills the lists it uses itself. A code that
        ' matches no branch therefore keeps the previous plan's entries in both lists.
        ComboPolTerm.Text = ""
        ComboPPT.Text = ""
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMatAmt.Text = ""
        txtBonusRate.Text = ""
        ComboMode.Text = ""
        ' This later caption replaces the "Subsequent Prm" written above. "subsequent Premium" is
        ' therefore the default that stands unless 149 or 815 relabels the label.
        LblSubsPrm.Text = "subsequent Premium"
        LblPaymentOnDeath.Text = "Payment on Death"
        LblPaymentOnDeath.Visible = False
        txtPaymentOnDeath.Visible = False
        LblSubsPrm.Visible = False
        txtSubsPrm.Visible = False
        ' The sum-assured and maturity boxes are re-enabled because 189 disables both, and 825 and
        ' 165 disable the sum-assured box.
        txtSA.Enabled = True
        txtMatAmt.Enabled = True
        ' The bonus-rate label and box return to visible, enabled and captioned "Projected Bonus
        ' Rate". 913 hides them, 159 and 136 caption them "Guaranteed Add. Rate.", 171 uses "Yly
        ' Guaranteed Add. Rate", and 825 and 165 use "Monthly Premium".
        Lblprojectedbonusrate.Visible = True
        txtBonusRate.Visible = True
        txtBonusRate.Enabled = True
        Lblprojectedbonusrate.Text = "Projected Bonus Rate"
        txtBonusRate.Text = ""

        txtIRR.Text = ""
        txtBDI.Text = ""
        txtAgeExtraRate.Text = ""
        txtFABrate.Text = ""
        ' RowCount is set to 6 first, the same count as the second Item index in the loop, which
        ' runs 0 to 5. The first index runs 2 to 8, so 7 × 6 = 42 cells receive the text "0".
        ' Cells with first index 0 or 1 are outside this loop and are set one by one further down.
        D1.RowCount = 6
        Dim r, c As Integer
        r = 0
        c = 0
        For r = 2 To 8
            For c = 0 To 5
                D1.Item(r, c).Value = "0"
            Next
        Next

        ' ComboPPT starts enabled, and branches with a fixed or derived premium term disable it
        ' again.
        ComboPPT.Enabled = True
        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
        cbLA.CheckState = CheckState.Unchecked
        ' cbLA and txtLArate start unchecked and disabled. Branches that use the extra rate enable
        ' them and may set a caption: "Addl. Interest", "Proj.Growth Rt.", or "Proj.LA.Rate" in
        ' the closing block for 807. The caption is not reset here, so it stays whatever the last
        ' such plan wrote.
        cbLA.Enabled = False
        txtLArate.Enabled = False
        ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
        CBIncludeFAB.CheckState = CheckState.Unchecked
        ' FAB starts unchecked and disabled along with its rate box. Most plans built on
        ' FillPolTerm enable it, and 184/185 check it while leaving it disabled.
        CBIncludeFAB.Enabled = False
        txtFABrate.Text = ""
        txtFABrate.Enabled = False

        ' All second-life fields start hidden. A flag that reads txtLA2.Visible = False later in
        ' this call therefore finds True, unless something run in between has shown txtLA2 again.
        ' Their text is only hidden here, not cleared.
        lblMonths.Visible = False
        txtLA2.Visible = False
        txtLA02CSRNO.Visible = False
        txtDOB2.Visible = False
        txtNBD2.Visible = False
        txtLBD2.Visible = False
        txtEntryAge2.Visible = False
        ComboNameTitle2.Visible = False

        ' This five-entry default mode list stays for any plan whose branch does not rebuild it.
        ' 178, 008 and 192 do not rebuild it in this method, so they offer Single.
        ComboMode.Items.Clear()
        ComboMode.Items.Add("Yearly")
        ComboMode.Items.Add("Half-Yearly")
        ComboMode.Items.Add("Quarterly")
        ComboMode.Items.Add("M-ECS/SSS")
        ComboMode.Items.Add("Single")
        ' The cells with first index 0 and second index 2 to 4 start False, and the fixed-term
        ' plans 075, 820, 821, 093, 106, 107, 108 and 179 write False to them again. The cells at
        ' second index 0 and 1 are not reset here. A branch that does not write them, such as 089,
        ' 807 or 186, leaves the values from the previous call.
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

        ' Plan 805 offers terms 5, 6 and 7, each only when entry age plus term lies from 18 to 57,
        ' since the tests are > 17 and < 58. Entry age 52 gives only "05": 57 passes, while 58 and
        ' 59 fail. Entry age 11 gives only "07": 16 and 17 fail, while 18 passes. The premium-term
        ' combo is disabled and Single is left out of the modes.
        If strplancode149 = "805" Then

            loyaltyPercentage.Visible = True

            ' Val parses the saved text as a number and ToString writes it back, so leading zeros
            ' are dropped. "805" is unchanged, but the same step turns "041" into "41" and "005"
            ' into "5". Every plan branch performs this write.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            RadioSA.Checked = True
            ComboPolTerm.Items.Clear()

            ' Val returns 0 for an empty box, so with no entry age typed, 5, 6 and 7 all fail the
            ' > 17 test and the list stays empty. These items are two-digit strings, while the
            ' loop-built lists in later branches add Integers that display as "5", "10" and so on.
            If Val(txtEntryAge.Text) + 5 > 17 And Val(txtEntryAge.Text) + 5 < 58 Then
                ComboPolTerm.Items.Add("05")
            End If
            If Val(txtEntryAge.Text) + 6 > 17 And Val(txtEntryAge.Text) + 6 < 58 Then
                ComboPolTerm.Items.Add("06")
            End If
            If Val(txtEntryAge.Text) + 7 > 17 And Val(txtEntryAge.Text) + 7 < 58 Then
                ComboPolTerm.Items.Add("07")
            End If
            ComboPPT.Enabled = False
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboFundType.Visible = False
            lblFundType.Visible = False
            ComboFundType.Items.Clear()
            ComboFundType.Items.Add("Growth.")
            ComboFundType.Items.Add("Balanc.")
            ComboFundType.Items.Add("Secd.")
            ComboFundType.Items.Add("Bond")
            ' cbLA is enabled and captioned "Addl. Interest", while txtLArate ends as "0" and
            ' disabled. The blank and enable written just before are overwritten in the same pass,
            ' so the rate box shows zero and cannot be typed into from this branch alone.
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = True
            txtLArate.Text = ""
            txtLArate.Enabled = True
            cbLA.Text = "Addl. Interest"
            txtLArate.Text = "0"
            txtLArate.Enabled = False
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            ' RadioSA is checked and then RadioPrm. When both sit in one container with WinForms'
            ' default AutoCheck, checking RadioPrm clears RadioSA, so Premium is the basis left
            ' selected.
            RadioSA.Checked = True
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            RadioPrm.Checked = True
            RadioMat.Checked = False
            ' The pair Item(0, 0) and Item(0, 1) is written True/False by 805, 806, 802, 811, 812,
            ' 189, 164, 822, 823, 043, 041, 050, 102, 159, 136, 184/185, 817 and 190. Most other
            ' branches, 818 included, write True/True. 089, 807 and 186 leave both untouched.
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            ' CBirr is enabled only for 805 and 806. The other branches that touch it disable it,
            ' and the reset does not set it at all.
            CBirr.Enabled = True

            txtBonusRate.Enabled = False

            ' The age-extra and advance-premium controls are disabled here, and nothing in this
            ' method enables them again. After 805, 806, 802 or 811 they stay disabled for any
            ' plan chosen later. 159, 136 and 114 also disable the age-extra controls.
            CBageExtraPrm.Enabled = False

            txtAgeExtraRate.Enabled = False

            chBDint.Enabled = False
            txtBDI.Enabled = False

            CB_ADVPrm.Enabled = False
            Label15.Enabled = False
            txtAdvPrmCount.Enabled = False
            txtAdvPrm.Enabled = False
        ElseIf strplancode149 = "806" Then

            ' Plan 806 repeats the 805 set-up with terms 10 to 15 and an upper bound of 70 on
            ' entry age plus term instead of 57. Entry age 58 gives 10, 11 and 12, because 58 + 13
            ' = 71 fails. Entry age 5 gives 13, 14 and 15, because 5 + 12 = 17 fails the > 17
            ' test.
            loyaltyPercentage.Visible = True

            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            RadioSA.Checked = True
            ComboPolTerm.Items.Clear()

            If Val(txtEntryAge.Text) + 10 > 17 And Val(txtEntryAge.Text) + 10 < 71 Then
                ComboPolTerm.Items.Add("10")
            End If
            If Val(txtEntryAge.Text) + 11 > 17 And Val(txtEntryAge.Text) + 11 < 71 Then
                ComboPolTerm.Items.Add("11")
            End If
            If Val(txtEntryAge.Text) + 12 > 17 And Val(txtEntryAge.Text) + 12 < 71 Then
                ComboPolTerm.Items.Add("12")
            End If
            If Val(txtEntryAge.Text) + 13 > 17 And Val(txtEntryAge.Text) + 13 < 71 Then
                ComboPolTerm.Items.Add("13")
            End If
            If Val(txtEntryAge.Text) + 14 > 17 And Val(txtEntryAge.Text) + 14 < 71 Then
                ComboPolTerm.Items.Add("14")
            End If
            If Val(txtEntryAge.Text) + 15 > 17 And Val(txtEntryAge.Text) + 15 < 71 Then
                ComboPolTerm.Items.Add("15")
            End If
            ComboPPT.Enabled = False
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboFundType.Visible = False
            lblFundType.Visible = False
            ComboFundType.Items.Clear()
            ComboFundType.Items.Add("Growth.")
            ComboFundType.Items.Add("Balanc.")
            ComboFundType.Items.Add("Secd.")
            ComboFundType.Items.Add("Bond")
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = True
            txtLArate.Text = ""
            txtLArate.Enabled = True
            cbLA.Text = "Addl. Interest"
            txtLArate.Text = "0"
            txtLArate.Enabled = False
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            RadioSA.Checked = True
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            RadioPrm.Checked = True
            RadioMat.Checked = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = True

            txtBonusRate.Enabled = False

            CBageExtraPrm.Enabled = False

            txtAgeExtraRate.Enabled = False

            chBDint.Enabled = False
            txtBDI.Enabled = False

            CB_ADVPrm.Enabled = False
            Label15.Enabled = False
            txtAdvPrmCount.Enabled = False
            txtAdvPrm.Enabled = False
        ElseIf strplancode149 = "802" Then

            ' Plan 802: t starts at 9 and is raised before each test, so terms 10 to 20 are tried,
            ' with the final pass raising 19 to 20. A term is listed when next-birthday age plus
            ' term lies from 18 to 70. NBD 55 gives 10 to 15, since 55 + 16 = 71 fails, and NBD 5
            ' gives 13 to 20.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            Dim t As Integer = 9
            While t < 20
                t = t + 1
                ' Unlike 805 and 806, the age in this test comes from txtNBD rather than
                ' txtEntryAge.
                If t + Val(txtNBD.Text) < 71 And t + Val(txtNBD.Text) > 17 Then
                    ComboPolTerm.Items.Add(t)
                End If
            End While

            ComboPPT.Enabled = True
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboMode.Items.Add("Single")
            ' The fund list is shown with four choices and nothing preselected, while 811
            ' preselects its second entry.
            ComboFundType.Visible = True
            lblFundType.Visible = True
            ComboFundType.Items.Clear()
            ComboFundType.Items.Add("Growth.")
            ComboFundType.Items.Add("Balance.")
            ComboFundType.Items.Add("Secd.")
            ComboFundType.Items.Add("Bond")
            ''  CHECKBOX ENABLE TRUE [AFTER 149]
            cbLA.CheckState = CheckState.Checked
            cbLA.Enabled = True
            txtLArate.Text = ""
            txtLArate.Enabled = True
            cbLA.Text = "Proj.Growth Rt."
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            ' RadioSA is unchecked and RadioPrm checked, which makes premium the basis. CBirr, the
            ' bonus-rate box and the BDI inputs are then disabled.
            RadioSA.Checked = False
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            RadioPrm.Checked = True
            RadioMat.Checked = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
            txtBonusRate.Enabled = False

            CBageExtraPrm.Enabled = False

            txtAgeExtraRate.Enabled = False

            chBDint.Enabled = False
            txtBDI.Enabled = False

            CB_ADVPrm.Enabled = False
            Label15.Enabled = False
            txtAdvPrmCount.Enabled = False
            txtAdvPrm.Enabled = False

        ElseIf strplancode149 = "811" Then
            ' Plan 811 uses the 802 loop over terms 10 to 20 but caps next-birthday age plus term
            ' at 60. NBD 45 lists 10 to 15, NBD 50 lists only 10, and NBD 51 lists nothing. Single
            ' is left out of the modes.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            Dim t As Integer = 9
            While t < 20
                t = t + 1

                If t + Val(txtNBD.Text) < 61 And t + Val(txtNBD.Text) > 17 Then

                    ComboPolTerm.Items.Add(t)

                End If
            End While

            ComboPPT.Enabled = True
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboFundType.Visible = True
            lblFundType.Visible = True
            ComboFundType.Items.Clear()
            ComboFundType.Items.Add("Debt")
            ComboFundType.Items.Add("Mixed")
            ' SelectedIndex 1 picks "Mixed", the second of the two items just added. If it were
            ' set before the Adds, it would be out of range and throw.
            ComboFundType.SelectedIndex = 1
            ''  CHECKBOX ENABLE TRUE [AFTER 149]
            cbLA.CheckState = CheckState.Checked
            cbLA.Enabled = True
            txtLArate.Text = ""
            txtLArate.Enabled = True
            cbLA.Text = "Proj.Growth Rt."
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            RadioSA.Checked = False
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            RadioPrm.Checked = True
            RadioMat.Checked = False

            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
            txtBonusRate.Enabled = False

            CBageExtraPrm.Enabled = False

            txtAgeExtraRate.Enabled = False

            chBDint.Enabled = False
            txtBDI.Enabled = False
            CB_ADVPrm.Enabled = False
            Label15.Enabled = False
            txtAdvPrmCount.Enabled = False
            txtAdvPrm.Enabled = False
        ElseIf strplancode149 = "812" Then
            ' Plan 812 tries terms 5 to 35 and keeps one only when next-birthday age plus term
            ' lies from 55 to 65. NBD 40 gives 15 to 25, and NBD 30 gives 25 to 35. NBD 62 gives
            ' nothing, because even 62 + 5 = 67 is too high. ComboPPT is enabled, but its list is
            ' only emptied here.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            ' t starts at 4 and is raised before each test, so 5 is the first candidate and 35 the
            ' last.
            Dim t As Integer = 4
            While t < 35
                t = t + 1
                If t + Val(txtNBD.Text) < 66 And t + Val(txtNBD.Text) > 54 Then

                    ComboPolTerm.Items.Add(t)

                End If
            End While
            ComboPPT.Enabled = True
            ComboPPT.Items.Clear()
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboMode.Items.Add("Single")
            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = False
            txtLArate.Text = ""
            txtLArate.Enabled = False
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            ' Unlike 802 and 811, this branch keeps RadioSA checked. It also leaves the bonus-rate
            ' and BDI inputs in the enabled state the reset gave them.
            RadioSA.Checked = True
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
        ElseIf strplancode149 = "818" Then

            ' Plan 818 shows gb818, puts ComboAnnuityType on its first entry and clears txtY,
            ' txtH, txtQ and txtM. It then builds the same 55-to-65 term list as 812 and keeps
            ' Single among the modes. SelectedIndex 0 needs the annuity combo to hold at least one
            ' item already, as this method adds none to it.
            gb818.Visible = True

            ComboAnnuityType.SelectedIndex = 0
            txtY.Text = ""
            txtH.Text = ""
            txtQ.Text = ""
            txtM.Text = ""
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            Dim t As Integer = 4
            While t < 35
                t = t + 1
                If t + Val(txtNBD.Text) < 66 And t + Val(txtNBD.Text) > 54 Then

                    ComboPolTerm.Items.Add(t)

                End If
            End While
            ComboPPT.Enabled = True
            ComboPPT.Items.Clear()
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboMode.Items.Add("Single")
            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = False
            txtLArate.Text = ""
            txtLArate.Enabled = False
            ' Unlike 812, FAB stays unchecked but enabled with its rate box open, and Item(0, 1)
            ' is set True.
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = True
            txtFABrate.Enabled = True
            RadioSA.Checked = True
            ComboSetOption.Enabled = False

            CB_SO.Enabled = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = True
            CBirr.Enabled = False
        ElseIf strplancode149 = "189" Then
            ' Plan 189 has one mode, Single, and a term and premium term of "0" each. The
            ' sum-assured and maturity boxes and their radio buttons are disabled and RadioPrm is
            ' checked, so premium is the only one of the three amounts left open. gb818 is shown,
            ' as for 818.
            gb818.Visible = True
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()

            ComboPPT.Enabled = False
            ComboMode.Items.Clear()

            ComboMode.Items.Add("Single")
            ' Both combos get a single item "0" that is not selected, since their text was cleared
            ' just above.
            ComboPolTerm.Items.Add("0")
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add("0")

            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = False
            txtLArate.Text = ""
            txtLArate.Enabled = False
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False

            RadioSA.Checked = False
            RadioSA.Enabled = False
            RadioMat.Enabled = False
            txtSA.Enabled = False
            txtMatAmt.Enabled = False
            RadioPrm.Checked = True
            ComboSetOption.Enabled = False

            CB_SO.Enabled = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
            txtBonusRate.Enabled = False
        ElseIf strplancode149 = "164" Then
            ' Plan 164 tries terms 5 to 25 with only an upper bound: next-birthday age plus term
            ' must be below 66. NBD 45 gives 5 to 20, and NBD 61 gives nothing. With NBD empty,
            ' Val gives 0 and all of 5 to 25 are listed. Modes are Yearly, Half-Yearly and Single.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            Dim t As Integer = 4
            While t < 25
                t = t + 1
                If t + Val(txtNBD.Text) < 66 Then

                    ComboPolTerm.Items.Add(t)

                End If
            End While
            ComboPPT.Enabled = False
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Single")
            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = False
            txtLArate.Text = ""
            txtLArate.Enabled = False
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            RadioSA.Checked = True
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
            txtBonusRate.Enabled = False
        ElseIf strplancode149 = "822" Then
            ' Plan 822 builds the same 5-to-25, below-66 term list as 164 but offers only Yearly
            ' and Half-Yearly. The premium and maturity radio buttons and boxes are enabled. FAB,
            ' cbLA, the settlement options and the premium-term combo all end disabled.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            Dim t As Integer = 4
            While t < 25
                t = t + 1
                If t + Val(txtNBD.Text) < 66 Then

                    ComboPolTerm.Items.Add(t)

                End If
            End While
            RadioPrm.Enabled = True
            RadioMat.Enabled = True
            txtPrm.Enabled = True
            txtMatAmt.Enabled = True
            txtBonusRate.Enabled = False
            txtFABrate.Enabled = False
            txtLArate.Enabled = False
            CBIncludeFAB.Enabled = False
            cbLA.Enabled = False
            CB_SO.Enabled = False
            ComboSetOption.Enabled = False
            ComboPPT.Enabled = False
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = False
            txtLArate.Text = ""
            txtLArate.Enabled = False
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            RadioSA.Checked = True
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
            txtBonusRate.Enabled = False
        ElseIf strplancode149 = "823" Then
            ' Plan 823 follows 822 but tries terms 5 to 35 and allows next-birthday age plus term
            ' up to 70. NBD 40 lists 5 to 30, since 40 + 31 = 71 fails.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            Dim t As Integer = 4
            While t < 35
                t = t + 1
                If t + Val(txtNBD.Text) < 71 Then

                    ComboPolTerm.Items.Add(t)

                End If
            End While
            RadioPrm.Enabled = True
            RadioMat.Enabled = True
            txtPrm.Enabled = True
            txtMatAmt.Enabled = True
            txtBonusRate.Enabled = False
            txtFABrate.Enabled = False
            txtLArate.Enabled = False
            CBIncludeFAB.Enabled = False
            cbLA.Enabled = False
            CB_SO.Enabled = False
            ComboSetOption.Enabled = False
            ComboPPT.Enabled = False
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = False
            txtLArate.Text = ""
            txtLArate.Enabled = False
            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False
            RadioSA.Checked = True
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
            txtBonusRate.Enabled = False
        ElseIf strplancode149 = "043" Then
            ' Plan 043 offers the fixed terms 06, 12, 18 and 24 with lblMonths shown beside them.
            ' The premium term is fixed at "01" with the combo disabled, and Single is the only
            ' mode.
            txtPlanCode.Text = Val(strplancode149).ToString
            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            ComboPolTerm.Items.Add("06")
            ComboPolTerm.Items.Add("12")
            ComboPolTerm.Items.Add("18")
            ComboPolTerm.Items.Add("24")
            ' The reset hides lblMonths again on the next call, so only 043 shows it.
            lblMonths.Visible = True
            ComboPPT.Enabled = False
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add("01")
            ComboPPT.Text = "01"
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Single")

            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            cbLA.CheckState = CheckState.Unchecked
            cbLA.Enabled = False
            txtLArate.Text = ""
            txtLArate.Enabled = False

            ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
            CBIncludeFAB.CheckState = CheckState.Unchecked
            CBIncludeFAB.Enabled = False
            txtFABrate.Text = ""
            txtFABrate.Enabled = False

            RadioSA.Checked = True
            ComboSetOption.Enabled = False
            CB_SO.Enabled = False
            D1.Item(0, 0).Value = True
            D1.Item(0, 1).Value = False
            CBirr.Enabled = False
            txtBonusRate.Enabled = False
        Else
            ' Codes outside the first eleven arrive here, and 190 takes the Else at the very end.
            ' Every other code runs the nested chain below, where 041, 050, 102, 159, 136 and
            ' 184/185 are tested in turn before the rest.
            If strplancode149 <> "190" Then
                ' Plan 041 keeps a term only when last-birthday age plus term equals 30, 35, 40,
                ' 45, 50, 55 or 60, and the term itself is from 13 to 50. It offers Yearly,
                ' Half-Yearly and Quarterly, opens FAB, and sets Item(1, 4) to the text "PWB".
                If strplancode149 = "041" Then
                    txtPlanCode.Text = Val(strplancode149).ToString
                    ComboPolTerm.Text = ""
                    ComboPPT.Text = ""
                    RadioSA.Checked = True
                    ComboPolTerm.Items.Clear()

                    ' Pt starts one below 30 minus the last-birthday age and is raised before each
                    ' test. The first candidate therefore makes the sum exactly 30, and the loop
                    ' ends at Pt = 51. For LBD 25, the sums 30 to 60 give Pt 5 to 35, and the > 12
                    ' test keeps 15 to 35. For LBD 40, the start is negative and only 15 and 20
                    ' survive. Val returns a Double, which is converted to Integer on assignment.
                    Dim Pt As Integer = (30 - Val(txtLBD.Text))

                    Pt = Pt - 1


                    While Pt <= 50
                        Pt = Pt + 1
                        ' The allowed sums are spelled out one clause at a time. A new sum means a
                        ' new clause, and a sum above 60 with a small age would also need a Pt
                        ' beyond the loop end of 51 and the < 51 limit.
                        If Pt + Val(txtLBD.Text) = 30 Or Pt + Val(txtLBD.Text) = 35 Or Pt + Val(txtLBD.Text) = 40 Or Pt + Val(txtLBD.Text) = 45 Or Pt + Val(txtLBD.Text) = 50 Or Pt + Val(txtLBD.Text) = 55 Or Pt + Val(txtLBD.Text) = 60 Then
                            If Pt < 51 And Pt > 12 Then
                                ComboPolTerm.Items.Add(Pt)
                            End If
                        End If
                    End While

                    ComboPPT.Enabled = False

                    ComboMode.Items.Clear()
                    ComboMode.Items.Add("Yearly")
                    ComboMode.Items.Add("Half-Yearly")
                    ComboMode.Items.Add("Quarterly")
                    ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                    cbLA.CheckState = CheckState.Unchecked
                    cbLA.Enabled = False
                    txtLArate.Text = ""
                    txtLArate.Enabled = False
                    CBIncludeFAB.CheckState = CheckState.Unchecked
                    CBIncludeFAB.Enabled = True
                    txtFABrate.Text = ""
                    txtFABrate.Enabled = True
                    RadioSA.Checked = True
                    D1.Item(0, 0).Value = True
                    D1.Item(0, 1).Value = False
                    ' The reset loop covers only first indexes 2 to 8, and no step in this method
                    ' writes anything else here. So once 041, 050, 102, 159, 136 or 184/185 has
                    ' run, this cell holds "PWB" for every later plan.
                    D1.Item(1, 4).Value = "PWB"
                    ' Here EnableSettlementOption runs before the flag is read, whereas 050, 102
                    ' and 159 read their flags first and call it afterwards.
                    EnableSettlementOption()
                    ' aje041 is True when txtLA2 is hidden. The closing block then shows the full
                    ' set of second-life fields and focuses ComboNameTitle2. If the fields are
                    ' already visible, the flag stays False and the chain below finds no further
                    ' match for 041.
                    aje041 = (txtLA2.Visible = False)
                End If
                ' Every test from 050 onward sits inside this If, so a True aje041 skips them all.
                ' The same pattern repeats for each later flag, which leaves one path through the
                ' chain per call.
                If aje041 = False Then
                    ' Plan 050 uses the 041 scheme with allowed sums 25, 30, ..., 60 and terms
                    ' from 11 to 50. For LBD 30, the candidates start at Pt = -5 and the kept
                    ' terms are 15, 20, 25 and 30. For LBD 10, they are 15 to 50 in steps of 5.
                    If strplancode149 = "050" Then

                        txtPlanCode.Text = Val(strplancode149).ToString
                        ComboPolTerm.Text = ""
                        ComboPPT.Text = ""
                        RadioSA.Checked = True
                        ComboPolTerm.Items.Clear()

                        ComboPolTerm.Items.Clear()

                        Dim Pt As Integer = (25 - Val(txtLBD.Text))

                        Pt = Pt - 1
                        While Pt <= 50
                            Pt = Pt + 1
                            If Pt + Val(txtLBD.Text) = 25 Or Pt + Val(txtLBD.Text) = 30 Or Pt + Val(txtLBD.Text) = 35 Or Pt + Val(txtLBD.Text) = 40 Or Pt + Val(txtLBD.Text) = 45 Or Pt + Val(txtLBD.Text) = 50 Or Pt + Val(txtLBD.Text) = 55 Or Pt + Val(txtLBD.Text) = 60 Then
                                ' The lower limit here is 11 rather than 041's 13. LBD 14
                                ' therefore keeps term 11, which gives a sum of 25.
                                If Pt < 51 And Pt > 10 Then
                                    ComboPolTerm.Items.Add(Pt)
                                End If
                            End If
                        End While

                        ComboPPT.Enabled = False

                        ComboMode.Items.Clear()
                        ComboMode.Items.Add("Yearly")
                        ComboMode.Items.Add("Half-Yearly")
                        ComboMode.Items.Add("Quarterly")
                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                        cbLA.CheckState = CheckState.Unchecked
                        cbLA.Enabled = False
                        txtLArate.Text = ""
                        txtLArate.Enabled = False
                        CBIncludeFAB.CheckState = CheckState.Unchecked
                        CBIncludeFAB.Enabled = True
                        txtFABrate.Text = ""
                        txtFABrate.Enabled = True
                        RadioSA.Checked = True
                        D1.Item(0, 0).Value = True
                        D1.Item(0, 1).Value = False
                        D1.Item(1, 4).Value = "PWB"
                        aje050 = (txtLA2.Visible = False)

                        EnableSettlementOption()
                    End If


                    If aje050 = False Then

                        ' Plan 102 walks t from 15 to 35 and adds each qualifying term to both
                        ' ComboPolTerm and ComboPPT. Five modes including Single are offered and
                        ' FAB is opened.
                        If strplancode149 = "102" Then


                            txtPlanCode.Text = Val(strplancode149).ToString
                            ComboPolTerm.Text = ""
                            ComboPPT.Text = ""
                            ComboPolTerm.Items.Clear()
                            Dim t As Integer = 15
                            ComboPolTerm.Items.Clear()
                            ComboPPT.Items.Clear()
                            ' "01" is added before the loop, so it heads the premium-term list
                            ' whatever the age.
                            ComboPPT.Items.Add("01")
                            While t > 14 And t < 36

                                ' The outer test limits last-birthday age plus term to 20..45, so
                                ' the inner 15..30 test only admits sums 20 to 30. The sums 31 to
                                ' 34, 36 to 39 and 41 to 44 are never listed. LBD 10 gives 15 to
                                ' 20, 25, 30 and 35. LBD 0 gives 20 to 30 and 35, because a sum of
                                ' 40 would need t = 40, past the loop.
                                If t + Val(txtLBD.Text) > 19 And t + Val(txtLBD.Text) < 46 Then
                                    If t + Val(txtLBD.Text) > 14 And t + Val(txtLBD.Text) < 31 Then
                                        ComboPolTerm.Items.Add(t)
                                        ComboPPT.Items.Add(t)
                                    End If
                                    If t + Val(txtLBD.Text) = 35 Then
                                        ComboPolTerm.Items.Add(t)
                                        ComboPPT.Items.Add(t)
                                    End If
                                    If t + Val(txtLBD.Text) = 40 Then
                                        ComboPolTerm.Items.Add(t)
                                        ComboPPT.Items.Add(t)
                                    End If

                                    If t + Val(txtLBD.Text) = 45 Then
                                        ComboPolTerm.Items.Add(t)
                                        ComboPPT.Items.Add(t)
                                    End If

                                End If

                                ' The increment sits at the end of the body, so 15 is the first
                                ' candidate tested, and the loop condition ends it once t reaches
                                ' 36.
                                t = t + 1

                            End While

                            ComboPPT.Enabled = True
                            ComboMode.Items.Clear()
                            ComboMode.Items.Add("Yearly")
                            ComboMode.Items.Add("Half-Yearly")
                            ComboMode.Items.Add("Quarterly")
                            ComboMode.Items.Add("M-ECS/SSS")
                            ComboMode.Items.Add("Single")
                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                            cbLA.CheckState = CheckState.Unchecked
                            cbLA.Enabled = False
                            txtLArate.Text = ""
                            txtLArate.Enabled = False
                            CBIncludeFAB.CheckState = CheckState.Unchecked
                            CBIncludeFAB.Enabled = True
                            txtFABrate.Text = ""
                            txtFABrate.Enabled = True
                            RadioSA.Checked = True
                            D1.Item(0, 0).Value = True
                            D1.Item(0, 1).Value = False
                            D1.Item(1, 4).Value = "PWB"
                            aje102 = (txtLA2.Visible = False)
                            EnableSettlementOption()

                        End If

                        If aje102 = False Then


                            ' Plan 159 has one derived term, 26 minus the last-birthday age,
                            ' placed both as the only item and as the combo text. The premium-term
                            ' choices are "01" or 18 minus that age. LBD 8 gives term 18 and
                            ' premium terms 01 and 10. The bonus-rate box is captioned "Guaranteed
                            ' Add. Rate." and the extra-rate box is set to 90.
                            If strplancode149 = "159" Then

                                txtPlanCode.Text = Val(strplancode149).ToString
                                ComboPolTerm.Text = ""
                                ComboPPT.Text = ""
                                ComboPPT.Items.Clear()
                                ComboPolTerm.Items.Clear()

                                ComboPolTerm.Items.Add(26 - Val(txtLBD.Text))
                                ComboPolTerm.Text = 26 - Val(txtLBD.Text)

                                ComboPPT.Items.Add("01")
                                ComboPPT.Items.Add(18 - Val(txtLBD.Text))
                                ' txtPlanCode was just set to "159", so this test passes whenever
                                ' the branch runs. The sum assured is raised to at least 100000
                                ' and then cut down to a multiple of 25000: 130000 becomes 125000,
                                ' and 60000 becomes 100000. Because 100000 is itself a multiple of
                                ' 25000, the rounding can never take a raised value below the
                                ' floor. The result is written back as text.
                                If Me.txtPlanCode.Text = "159" Then
                                    If Val(Me.txtSA.Text) < 100000 Then Me.txtSA.Text = "100000"
                                End If

                                If Val(Me.txtSA.Text) Mod 25000 > 0 Then
                                    Me.txtSA.Text = Val(Me.txtSA.Text) - (Val(Me.txtSA.Text) Mod 25000)
                                End If
                                ComboPPT.Enabled = True
                                ComboMode.Items.Clear()
                                ComboMode.Items.Add("Yearly")
                                ComboMode.Items.Add("Half-Yearly")
                                ComboMode.Items.Add("Quarterly")
                                ComboMode.Items.Add("M-ECS/SSS")
                                ComboMode.Items.Add("Single")
                                Lblprojectedbonusrate.Text = "Guaranteed Add. Rate."
                                CBageExtraPrm.Enabled = False
                                txtAgeExtraRate.Enabled = False
                                ' cbLA is unchecked and disabled, then checked and enabled a few
                                ' lines later. Only the last writes count, so it ends checked and
                                ' enabled, and txtLArate ends editable holding "90".
                                cbLA.CheckState = CheckState.Unchecked
                                cbLA.Enabled = False
                                txtLArate.Text = ""
                                txtLArate.Enabled = True
                                cbLA.Checked = True
                                cbLA.Enabled = True
                                ' loyaltyPercentage is blanked here but stays hidden, as the reset
                                ' left it.
                                loyaltyPercentage.Text = ""
                                ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                CBIncludeFAB.Enabled = False
                                txtFABrate.Text = ""
                                txtFABrate.Enabled = False
                                RadioSA.Checked = True
                                D1.Item(0, 0).Value = True
                                D1.Item(0, 1).Value = False
                                D1.Item(1, 4).Value = "PWB"
                                txtLArate.Text = "90"
                                txtLArate.Visible = True
                                ' The flag is read before EnableSettlementOption runs, as in 050
                                ' and 102.
                                aje159 = (txtLA2.Visible = False)
                                EnableSettlementOption()
                            End If
                            If aje159 = False Then
                                ' Plan 136 lists terms 10, 15, ..., 40, and after "01" the premium
                                ' terms 10, 15, 20 and 25. Each value is kept while next-birthday
                                ' age plus the value is below 75. NBD 50 gives terms 10, 15 and 20
                                ' and premium terms 01, 10, 15 and 20. NBD 66 leaves the term list
                                ' empty and the premium-term list holding only "01".
                                If strplancode149 = "136" Then

                                    txtPlanCode.Text = Val(strplancode149).ToString
                                    ComboPolTerm.Text = ""
                                    ComboPPT.Text = ""
                                    ComboPolTerm.Items.Clear()
                                    ComboPPT.Items.Clear()
                                    Dim t As Integer = 5
                                    ' t starts at 5 and grows by 5 before each test, so the last
                                    ' pass sees 40. The second loop resets t to 5 and stops after
                                    ' 25.
                                    While t < 40
                                        t = t + 5
                                        If t + Val(txtNBD.Text) < 75 Then

                                            ComboPolTerm.Items.Add(t)

                                        End If
                                    End While
                                    ComboPPT.Items.Add("01")
                                    t = 5
                                    While t < 25
                                        t = t + 5
                                        If t + Val(txtNBD.Text) < 75 Then

                                            ComboPPT.Items.Add(t)

                                        End If
                                    End While
                                    ComboPPT.Enabled = True
                                    ComboMode.Items.Clear()
                                    ComboMode.Items.Add("Yearly")
                                    ComboMode.Items.Add("Half-Yearly")
                                    ComboMode.Items.Add("Quarterly")
                                    ComboMode.Items.Add("M-ECS/SSS")
                                    ComboMode.Items.Add("Single")
                                    Lblprojectedbonusrate.Text = "Guaranteed Add. Rate."
                                    ' The bonus-rate box and txtDBR are both preset to 60. With
                                    ' RadioPrm and RadioMat disabled, the sum assured is the only
                                    ' basis left enabled.
                                    txtBonusRate.Text = "60"
                                    txtDBR.Text = "60"
                                    CBageExtraPrm.Enabled = False
                                    txtAgeExtraRate.Enabled = False
                                    cbLA.CheckState = CheckState.Unchecked
                                    cbLA.Enabled = True
                                    txtLArate.Text = ""
                                    txtLArate.Enabled = True
                                    cbLA.Checked = True
                                    cbLA.Enabled = True
                                    loyaltyPercentage.Text = ""
                                    ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                    CBIncludeFAB.CheckState = CheckState.Unchecked
                                    CBIncludeFAB.Enabled = False
                                    txtFABrate.Text = ""
                                    txtFABrate.Enabled = False
                                    RadioSA.Checked = True
                                    RadioPrm.Enabled = False
                                    RadioMat.Enabled = False
                                    D1.Item(0, 0).Value = True
                                    D1.Item(0, 1).Value = False
                                    D1.Item(1, 4).Value = "PWB"

                                    ' No EnableSettlementOption call follows in this branch. When
                                    ' aje136 is True, the closing block shows only txtLA2 and the
                                    ' title combo and keeps the second life's date and age boxes
                                    ' hidden.
                                    aje136 = (txtLA2.Visible = False)
                                End If

                                If aje136 = False Then
                                    ' Plans 184 and 185 share one branch. The term combo,
                                    ' captioned "Maturity Age" through Label4, offers 23 to 27,
                                    ' the premium term is fixed at "06", and Single is left out of
                                    ' the modes.
                                    If strplancode149 = "184" Or strplancode149 = "185" Then
                                        CBIncludeFAB.CheckState = CheckState.Unchecked

                                        txtPlanCode.Text = Val(strplancode149).ToString
                                        RadioSA.Checked = True
                                        ComboPolTerm.Text = ""
                                        ComboPPT.Text = ""
                                        ComboPPT.Items.Clear()
                                        ComboPolTerm.Items.Clear()
                                        ComboPolTerm.Items.Add("23")
                                        ComboPolTerm.Items.Add("24")
                                        ComboPolTerm.Items.Add("25")
                                        ComboPolTerm.Items.Add("26")
                                        ComboPolTerm.Items.Add("27")

                                        ComboPPT.Items.Add("06")

                                        ' The plan-code test always passes here, because the text
                                        ' was just written. The sum assured is floored at 100000,
                                        ' cut down to a multiple of 5000, floored again and capped
                                        ' at 10000000. 123456 becomes 120000, and 40000 is lifted
                                        ' to 100000. 12000000 is already a multiple of 5000 and is
                                        ' capped to 10000000.
                                        If txtPlanCode.Text = "184" Or txtPlanCode.Text = "185" Then
                                            If Val(Me.txtSA.Text) < 100000 Then Me.txtSA.Text = "100000"
                                        End If

                                        If Val(Me.txtSA.Text) Mod 5000 > 0 Then
                                            Me.txtSA.Text = Val(Me.txtSA.Text) - (Val(Me.txtSA.Text) Mod 5000)
                                        End If
                                        If Val(Me.txtSA.Text) < 100000 Then Me.txtSA.Text = "100000"
                                        If Val(Me.txtSA.Text) > 10000000 Then Me.txtSA.Text = "10000000"
                                        ComboPPT.Enabled = True
                                        ComboMode.Items.Clear()
                                        ComboMode.Items.Add("Yearly")
                                        ComboMode.Items.Add("Half-Yearly")
                                        ComboMode.Items.Add("Quarterly")
                                        ComboMode.Items.Add("M-ECS/SSS")
                                        cbLA.CheckState = CheckState.Unchecked
                                        cbLA.Enabled = True
                                        txtLArate.Text = ""
                                        txtLArate.Enabled = True
                                        ' FAB is checked but disabled, so the user cannot clear it
                                        ' for these plans. The uncheck at the top of the branch is
                                        ' overwritten.
                                        CBIncludeFAB.CheckState = CheckState.Checked
                                        CBIncludeFAB.Enabled = False
                                        txtFABrate.Text = ""
                                        txtFABrate.Enabled = False
                                        RadioSA.Checked = True
                                        ComboSetOption.Enabled = False
                                        CB_SO.Enabled = False
                                        loyaltyPercentage.Visible = False
                                        D1.Item(0, 0).Value = True
                                        D1.Item(0, 1).Value = False
                                        D1.Item(1, 4).Value = "PWB"
                                        Label4.Text = "Maturity Age"
                                        ' When this flag is True, the closing block shows the full
                                        ' set of second-life fields and focuses ComboNameTitle2.
                                        aje184 = (txtLA2.Visible = False)
                                    End If
                                    If aje184 = False Then

                                        ' 002 takes the Else near the end of this block. Every
                                        ' other code continues into the tests below, several of
                                        ' which hand the term list to FillPolTerm.
                                        If strplancode149 <> "002" Then

                                            ' Plan 005 relies on FillPolTerm to fill the term list
                                            ' and passes it the Val-formatted text "5" rather than
                                            ' "005". The premium-term combo stays enabled, FAB is
                                            ' opened, and Single is left out of the modes.
                                            If strplancode149 = "005" Then
                                                txtPlanCode.Text = Val(strplancode149).ToString
                                                ComboPolTerm.Text = ""
                                                ComboPPT.Text = ""
                                                FillPolTerm(txtPlanCode.Text)
                                                ComboPPT.Enabled = True

                                                ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                cbLA.CheckState = CheckState.Unchecked
                                                cbLA.Enabled = False
                                                txtLArate.Text = ""
                                                txtLArate.Enabled = False
                                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                                CBIncludeFAB.Enabled = True
                                                txtFABrate.Text = ""
                                                txtFABrate.Enabled = True
                                                RadioSA.Checked = True
                                                D1.Item(0, 0).Value = True
                                                D1.Item(0, 1).Value = True

                                                ComboMode.Items.Clear()
                                                ComboMode.Items.Add("Yearly")
                                                ComboMode.Items.Add("Half-Yearly")
                                                ComboMode.Items.Add("Quarterly")
                                                ComboMode.Items.Add("M-ECS/SSS")
                                                EnableSettlementOption()
                                            End If
                                            ' Plan 008 matches 005, except that the premium-term
                                            ' combo is disabled. Its mode list is not rebuilt, so
                                            ' the reset's list with Single remains.
                                            If strplancode149 = "008" Then
                                                txtPlanCode.Text = Val(strplancode149).ToString
                                                ComboPolTerm.Text = ""
                                                ComboPPT.Text = ""
                                                FillPolTerm(txtPlanCode.Text)
                                                ComboPPT.Enabled = False
                                                ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                cbLA.CheckState = CheckState.Unchecked
                                                cbLA.Enabled = False
                                                txtLArate.Text = ""
                                                txtLArate.Enabled = False
                                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                                CBIncludeFAB.Enabled = True
                                                txtFABrate.Text = ""
                                                txtFABrate.Enabled = True
                                                RadioSA.Checked = True
                                                D1.Item(0, 0).Value = True
                                                D1.Item(0, 1).Value = True
                                                EnableSettlementOption()
                                            End If
                                            ' Plan 178 fills terms through FillPolTerm, opens the
                                            ' extra-rate box checked, and keeps the reset's mode
                                            ' list. When the last-birthday age is below 18 and the
                                            ' second-life fields are hidden, it shows them itself
                                            ' and focuses ComboNameTitle2 without setting any
                                            ' flag. LBD 17 shows them; LBD 18 does not.
                                            If strplancode149 = "178" Then
                                                txtPlanCode.Text = Val(strplancode149).ToString
                                                ComboPolTerm.Text = ""
                                                ComboPPT.Text = ""
                                                FillPolTerm(txtPlanCode.Text)
                                                ComboPPT.Enabled = True
                                                cbLA.CheckState = CheckState.Checked
                                                cbLA.Enabled = True
                                                txtLArate.Text = ""
                                                txtLArate.Enabled = True
                                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                                CBIncludeFAB.Enabled = False
                                                txtFABrate.Enabled = False
                                                CBIncludeFAB.Enabled = False
                                                txtFABrate.Text = ""
                                                txtFABrate.Enabled = False
                                                RadioSA.Checked = True
                                                D1.Item(0, 0).Value = True
                                                D1.Item(0, 1).Value = True
                                                If Val(txtLBD.Text) < 18 Then
                                                    If txtLA2.Visible = False Then
                                                        txtLA2.Visible = True
                                                        txtLA02CSRNO.Visible = False
                                                        txtDOB2.Visible = True
                                                        txtNBD2.Visible = True
                                                        txtLBD2.Visible = True
                                                        txtEntryAge2.Visible = True
                                                        ComboNameTitle2.Visible = True

                                                        ComboNameTitle2.Focus()
                                                    End If
                                                End If
                                            End If
                                            ' Plan 114 shows the second-life fields, calls
                                            ' FillPolTerm and clears the term text only when those
                                            ' fields are hidden. When they are already visible,
                                            ' this branch does not touch the term list.
                                            If strplancode149 = "114" Then
                                                ' The bonus rate is written before the visibility
                                                ' test, so 114 gets 100 whether or not the
                                                ' second-life fields were already showing.
                                                txtBonusRate.Text = "100"

                                                txtPlanCode.Text = Val(strplancode149).ToString
                                                If txtLA2.Visible = False Then
                                                    txtLA2.Visible = True
                                                    txtLA02CSRNO.Visible = False
                                                    txtDOB2.Visible = True
                                                    txtNBD2.Visible = True
                                                    txtLBD2.Visible = True
                                                    txtEntryAge2.Visible = True
                                                    RadioSA.Checked = True
                                                    ComboNameTitle2.Visible = True
                                                    FillPolTerm(txtPlanCode.Text)
                                                    ComboPolTerm.Text = ""
                                                    ComboPPT.Text = ""
                                                    ComboPPT.Enabled = True
                                                End If

                                                ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                cbLA.CheckState = CheckState.Unchecked
                                                cbLA.Enabled = False
                                                txtLArate.Text = ""
                                                txtLArate.Enabled = False
                                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                                CBIncludeFAB.Enabled = True
                                                txtFABrate.Text = ""
                                                txtFABrate.Enabled = True
                                                CBageExtraPrm.Checked = False
                                                CBageExtraPrm.Enabled = False
                                                txtAgeExtraRate.Enabled = False
                                                RadioSA.Checked = True
                                                D1.Item(0, 0).Value = True
                                                D1.Item(0, 1).Value = True
                                                ComboMode.Items.Clear()
                                                ComboMode.Items.Add("Yearly")
                                                ComboMode.Items.Add("Half-Yearly")
                                                ComboMode.Items.Add("Quarterly")
                                                ComboMode.Items.Add("M-ECS/SSS")
                                                ' The FAB box is captioned "Terminal Addn." for this
                                                ' plan, and the reset puts "FAB" back on the next
                                                ' call.
                                                CBIncludeFAB.Text = "Terminal Addn."
                                                ' The BDI inputs and the premium and maturity radio
                                                ' buttons are disabled, which leaves RadioSA as the
                                                ' only enabled, checked basis. The age-extra
                                                ' controls are unchecked and disabled too.
                                                chBDint.Enabled = False
                                                txtBDI.Enabled = False
                                                RadioPrm.Enabled = False
                                                RadioMat.Enabled = False
                                                RadioSA.Enabled = True
                                                RadioSA.Checked = True
                                            End If
                                            ' Plan 014 is set up like 005: FillPolTerm, an enabled
                                            ' premium term, FAB opened, the extra rate off, and
                                            ' four modes without Single.
                                            If strplancode149 = "014" Then

                                                txtPlanCode.Text = Val(strplancode149).ToString
                                                ComboPolTerm.Text = ""
                                                ComboPPT.Text = ""

                                                FillPolTerm(txtPlanCode.Text)
                                                ComboPPT.Enabled = True
                                                ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                cbLA.CheckState = CheckState.Unchecked
                                                cbLA.Enabled = False
                                                txtLArate.Text = ""
                                                txtLArate.Enabled = False
                                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                                CBIncludeFAB.Enabled = True
                                                txtFABrate.Text = ""
                                                txtFABrate.Enabled = True
                                                RadioSA.Checked = True
                                                D1.Item(0, 0).Value = True
                                                D1.Item(0, 1).Value = True
                                                ComboMode.Items.Clear()
                                                ComboMode.Items.Add("Yearly")
                                                ComboMode.Items.Add("Half-Yearly")
                                                ComboMode.Items.Add("Quarterly")
                                                ComboMode.Items.Add("M-ECS/SSS")
                                                EnableSettlementOption()
                                            End If
                                            ' Plan 825 recaptions the bonus-rate box "Monthly
                                            ' Premium", presets the mode to M-ECS/SSS, disables
                                            ' the sum-assured box, and shows loyaltyPercentage
                                            ' with the text "%0 SA". The Else reached only by 165,
                                            ' further down, writes the same settings.
                                            If strplancode149 = "825" Then


                                                txtPlanCode.Text = Val(strplancode149).ToString

                                                FillPolTerm(txtPlanCode.Text)
                                                Lblprojectedbonusrate.Text = "Monthly Premium"

                                                ComboPPT.Enabled = False
                                                ComboMode.Items.Clear()
                                                ComboMode.Items.Add("Yearly")
                                                ComboMode.Items.Add("Half-Yearly")
                                                ComboMode.Items.Add("Quarterly")
                                                ComboMode.Items.Add("M-ECS/SSS")
                                                ' Setting Text after the four Adds makes M-ECS/SSS
                                                ' the displayed mode, where the reset had left it
                                                ' blank.
                                                ComboMode.Text = "M-ECS/SSS"
                                                RadioSA.Checked = True
                                                cbLA.CheckState = CheckState.Checked
                                                cbLA.Enabled = True
                                                txtLArate.Text = ""
                                                txtLArate.Enabled = True
                                                ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                                CBIncludeFAB.Enabled = False
                                                txtFABrate.Text = ""
                                                txtFABrate.Enabled = False
                                                D1.Item(0, 0).Value = True
                                                D1.Item(0, 1).Value = True
                                                txtBonusRate.Enabled = True
                                                txtSA.Enabled = False
                                                loyaltyPercentage.Visible = True
                                                loyaltyPercentage.Text = "%0 SA"
                                                EnableSettlementOption()

                                            End If
                                            ' Plan 814 is configured exactly as 014.
                                            If strplancode149 = "814" Then
                                                txtPlanCode.Text = Val(strplancode149).ToString
                                                ComboPolTerm.Text = ""
                                                ComboPPT.Text = ""
                                                FillPolTerm(txtPlanCode.Text)
                                                ComboPPT.Enabled = True
                                                ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                cbLA.CheckState = CheckState.Unchecked
                                                cbLA.Enabled = False
                                                txtLArate.Text = ""
                                                txtLArate.Enabled = False
                                                CBIncludeFAB.CheckState = CheckState.Unchecked
                                                CBIncludeFAB.Enabled = True
                                                txtFABrate.Text = ""
                                                txtFABrate.Enabled = True
                                                RadioSA.Checked = True
                                                D1.Item(0, 0).Value = True
                                                D1.Item(0, 1).Value = True
                                                ComboMode.Items.Clear()
                                                ComboMode.Items.Add("Yearly")
                                                ComboMode.Items.Add("Half-Yearly")
                                                ComboMode.Items.Add("Quarterly")
                                                ComboMode.Items.Add("M-ECS/SSS")
                                                EnableSettlementOption()
                                            End If
                                            ' Plan 089 rebuilds four modes, checks RadioSA, writes
                                            ' the code and calls EnableSettlementOption without
                                            ' touching the term list. If txtLA2 is hidden, staje
                                            ' turns True, and the closing block shows the
                                            ' second-life fields and calls FillPolTerm. If txtLA2
                                            ' is already showing, btnCalJtLifeAg is called
                                            ' instead.
                                            If strplancode149 = "089" Then
                                                ComboMode.Items.Clear()
                                                ComboMode.Items.Add("Yearly")
                                                ComboMode.Items.Add("Half-Yearly")
                                                ComboMode.Items.Add("Quarterly")
                                                ComboMode.Items.Add("M-ECS/SSS")
                                                RadioSA.Checked = True
                                                txtPlanCode.Text = Val(strplancode149).ToString
                                                EnableSettlementOption()
                                                ' In VB the first = assigns and the second compares,
                                                ' so staje receives the Boolean result of
                                                ' txtLA2.Visible = False.
                                                staje = txtLA2.Visible = False
                                                If staje = False Then
                                                    btnCalJtLifeAg()
                                                End If
                                            End If
                                            ' A True staje skips every remaining test, the 807
                                            ' test and the 165 fallback included.
                                            If staje = False Then
                                                ' Plan 807 only writes the code and checks RadioSA
                                                ' here. Its term list, modes and extra-rate box are
                                                ' set up in the closing block when strAjeLA149 is
                                                ' True. If txtLA2 is already visible, the flag stays
                                                ' False, nothing below matches 807, and no further
                                                ' set-up runs for it.
                                                If strplancode149 = "807" Then
                                                    txtPlanCode.Text = Val(strplancode149).ToString
                                                    RadioSA.Checked = True
                                                    strAjeLA149 = (txtLA2.Visible = False)
                                                End If
                                                If strAjeLA149 = False Then
                                                    ' Plan 090 uses FillPolTerm with the premium-term
                                                    ' combo disabled, FAB opened, the extra rate off,
                                                    ' and four modes without Single.
                                                    If strplancode149 = "090" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""
                                                        FillPolTerm(txtPlanCode.Text)
                                                        ComboPPT.Enabled = False

                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 091 is configured exactly as 090.
                                                    If strplancode149 = "091" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""
                                                        FillPolTerm(txtPlanCode.Text)
                                                        ComboPPT.Enabled = False

                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 088 matches 090, except that the premium-term
                                                    ' combo stays enabled.
                                                    If strplancode149 = "088" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""
                                                        FillPolTerm(txtPlanCode.Text)
                                                        ComboPPT.Enabled = True
                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 103 is configured exactly as 090, with the
                                                    ' premium term disabled.
                                                    If strplancode149 = "103" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""
                                                        FillPolTerm(txtPlanCode.Text)
                                                        ComboPPT.Enabled = False
                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 133 is likewise configured exactly as 090.
                                                    If strplancode149 = "133" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""
                                                        FillPolTerm(txtPlanCode.Text)
                                                        ComboPPT.Enabled = False
                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 162 offers terms 05 to 25 in steps of 5 while
                                                    ' next-birthday age plus term is below 76. NBD 55
                                                    ' gives 05 to 20, and NBD 71 gives none. ComboPPT is
                                                    ' emptied and enabled but not filled in this branch,
                                                    ' and all five modes are offered with none
                                                    ' preselected.
                                                    If strplancode149 = "162" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboPolTerm.Items.Clear()
                                                        ComboPPT.Items.Clear()
                                                        ComboPolTerm.Text = ""

                                                        If Val(txtNBD.Text) + 5 < 76 Then
                                                            ComboPolTerm.Items.Add("05")
                                                        End If
                                                        If Val(txtNBD.Text) + 10 < 76 Then
                                                            ComboPolTerm.Items.Add("10")
                                                        End If
                                                        If Val(txtNBD.Text) + 15 < 76 Then
                                                            ComboPolTerm.Items.Add("15")
                                                        End If
                                                        If Val(txtNBD.Text) + 20 < 76 Then
                                                            ComboPolTerm.Items.Add("20")
                                                        End If
                                                        If Val(txtNBD.Text) + 25 < 76 Then
                                                            ComboPolTerm.Items.Add("25")
                                                        End If

                                                        ComboPPT.Enabled = True
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        ComboMode.Items.Add("Single")
                                                        ComboMode.Text = ""
                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 048 uses entry age and an inclusive bound of
                                                    ' 70. Each passing If clears the list and adds every
                                                    ' multiple of 5 up to its own term. Since a longer
                                                    ' term passes only when every shorter one does, the
                                                    ' last block to pass leaves the full valid list.
                                                    ' Entry age 32 ends with 05 to 35, because 32 + 40 =
                                                    ' 72. Entry age 66 passes none and keeps the empty
                                                    ' list from the first Clear.
                                                    If strplancode149 = "048" Then
                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""
                                                        ComboPolTerm.Items.Clear()
                                                        ComboPPT.Items.Clear()
                                                        If Val(txtEntryAge.Text) + 5 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                        End If
                                                        If Val(txtEntryAge.Text) + 10 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")

                                                        End If
                                                        If Val(txtEntryAge.Text) + 15 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                        End If
                                                        If Val(txtEntryAge.Text) + 20 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                        End If
                                                        If Val(txtEntryAge.Text) + 25 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Items.Add("25")
                                                        End If
                                                        If Val(txtEntryAge.Text) + 30 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Items.Add("30")

                                                        End If
                                                        If Val(txtEntryAge.Text) + 35 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Items.Add("30")
                                                            ComboPolTerm.Items.Add("35")

                                                        End If
                                                        If Val(txtEntryAge.Text) + 40 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Items.Add("30")
                                                            ComboPolTerm.Items.Add("35")
                                                            ComboPolTerm.Items.Add("40")

                                                        End If
                                                        If Val(txtEntryAge.Text) + 45 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Items.Add("30")
                                                            ComboPolTerm.Items.Add("35")
                                                            ComboPolTerm.Items.Add("40")
                                                            ComboPolTerm.Items.Add("45")

                                                        End If
                                                        If Val(txtEntryAge.Text) + 50 <= 70 Then
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Items.Add("30")
                                                            ComboPolTerm.Items.Add("35")
                                                            ComboPolTerm.Items.Add("40")
                                                            ComboPolTerm.Items.Add("45")
                                                            ComboPolTerm.Items.Add("50")

                                                        End If
                                                        ComboPPT.Enabled = True
                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        ComboMode.Items.Add("Single")
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 149 fills terms through FillPolTerm, omits
                                                    ' Single, and disables the premium term and the
                                                    ' premium and maturity radio buttons. It shows
                                                    ' txtSubsPrm under the caption "Existing 149 S.A.",
                                                    ' and the box still holds the "0" written by the
                                                    ' reset.
                                                    If strplancode149 = "149" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")

                                                        ' Clearing the mode text after the Adds leaves no
                                                        ' mode selected.
                                                        ComboMode.Text = ""
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""

                                                        FillPolTerm(txtPlanCode.Text)
                                                        ComboPPT.Enabled = False
                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        RadioPrm.Enabled = False
                                                        RadioMat.Enabled = False
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        LblSubsPrm.Text = "Existing 149 S.A."
                                                        LblSubsPrm.Visible = True
                                                        txtSubsPrm.Visible = True
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Plan 815 follows 149 with the caption "Existing
                                                    ' 815 S.A.", but keeps the premium and maturity
                                                    ' radio buttons enabled.
                                                    If strplancode149 = "815" Then

                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        ComboMode.Text = ""
                                                        ComboPolTerm.Text = ""
                                                        ComboPPT.Text = ""

                                                        FillPolTerm(txtPlanCode.Text)
                                                        ComboPPT.Enabled = False
                                                        ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        cbLA.CheckState = CheckState.Unchecked
                                                        cbLA.Enabled = False
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = False
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = True
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = True
                                                        RadioSA.Checked = True
                                                        RadioPrm.Enabled = True
                                                        RadioMat.Enabled = True
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        LblSubsPrm.Text = "Existing 815 S.A."
                                                        LblSubsPrm.Visible = True
                                                        txtSubsPrm.Visible = True
                                                        EnableSettlementOption()
                                                    End If
                                                    ' Code 165 skips every test in this If and takes its
                                                    ' Else, which sets it up the same way 825 is set up.
                                                    If strplancode149 <> "165" Then
                                                        ' Plan 167 uses FillPolTerm and three modes without
                                                        ' M-ECS/SSS or Single, and checks FAB with its rate
                                                        ' box open. Unlike 168, it does not call
                                                        ' EnableSettlementOption.
                                                        If strplancode149 = "167" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            FillPolTerm(txtPlanCode.Text)
                                                            ComboPPT.Enabled = True
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            RadioSA.Checked = True
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Checked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                        End If

                                                        ' Plan 168 is 167 with M-ECS/SSS and Single added,
                                                        ' the premium and maturity radio buttons disabled,
                                                        ' and EnableSettlementOption called.
                                                        If strplancode149 = "168" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            FillPolTerm(txtPlanCode.Text)
                                                            ComboPPT.Enabled = True
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Items.Add("Single")
                                                            RadioSA.Checked = True
                                                            RadioPrm.Enabled = False
                                                            RadioMat.Enabled = False
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Checked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            EnableSettlementOption()
                                                        End If
                                                        ' Plan 171 is fixed to single premium: terms 05 or
                                                        ' 10, with premium term "01" and mode Single both
                                                        ' preset. The bonus-rate box is captioned "Yly
                                                        ' Guaranteed Add. Rate" and preset to 50, and the
                                                        ' extra-rate box is checked and open.
                                                        If strplancode149 = "171" Then

                                                            ComboPolTerm.Text = ""
                                                            ComboPPT.Text = ""
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPPT.Items.Clear()
                                                            Lblprojectedbonusrate.Text = "Yly Guaranteed Add. Rate"
                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("05")
                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("01")
                                                            ComboPPT.Text = "01"

                                                            txtBonusRate.Text = "50"
                                                            ComboPPT.Enabled = False
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Single")
                                                            ComboMode.Text = "Single"

                                                            RadioSA.Checked = True
                                                            RadioPrm.Enabled = False
                                                            RadioMat.Enabled = False
                                                            cbLA.CheckState = CheckState.Checked
                                                            cbLA.Enabled = True
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = True
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = False
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True

                                                        End If
                                                        ' Plan 817 lets FillPolTerm build the term list and
                                                        ' then presets the term text to "10". Premium term
                                                        ' "01" and Single are preset and FAB is opened.
                                                        ' Item(0, 1) is set False, while most other plans
                                                        ' that use FillPolTerm set it True.
                                                        If strplancode149 = "817" Then

                                                            ComboPolTerm.Text = ""
                                                            ComboPPT.Text = ""
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPPT.Items.Clear()
                                                            txtPlanCode.Text = Val(strplancode149).ToString


                                                            ComboPolTerm.Items.Clear()
                                                            FillPolTerm(txtPlanCode.Text)

                                                            ComboPolTerm.Text = "10"


                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("01")
                                                            ComboPPT.Text = "01"
                                                            ComboPPT.Enabled = False
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Single")
                                                            ComboMode.Text = "Single"

                                                            RadioSA.Checked = True
                                                            RadioPrm.Enabled = True
                                                            RadioMat.Enabled = True
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = False
                                                        End If
                                                        ' Plan 175 offers 09, 12 or 15 with premium term
                                                        ' "01" and Single preset. The premium and maturity
                                                        ' radio buttons are disabled, and the extra-rate box
                                                        ' is checked and open.
                                                        If strplancode149 = "175" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("09")
                                                            ComboPolTerm.Items.Add("12")
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("01")
                                                            ComboPPT.Text = "01"
                                                            ComboPPT.Enabled = False
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Single")
                                                            ComboMode.Text = "Single"
                                                            RadioSA.Checked = True
                                                            RadioPrm.Enabled = False
                                                            RadioMat.Enabled = False
                                                            cbLA.CheckState = CheckState.Checked
                                                            cbLA.Enabled = True
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = True
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = False
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                        End If
                                                        ' Plan 816 trims 09, 12 and 15 by entry age: up to
                                                        ' 60 keeps all three, 61 to 63 drop 15, and 64 to 66
                                                        ' keep only 09. The list is cleared only inside
                                                        ' these Ifs. For an entry age above 66, or a
                                                        ' fractional one such as 60.5, no block runs and the
                                                        ' combo keeps the items it already had.
                                                        If strplancode149 = "816" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString

                                                            If Val(txtEntryAge.Text) <= 60 Then
                                                                ComboPolTerm.Items.Clear()
                                                                ComboPolTerm.Items.Add("09")
                                                                ComboPolTerm.Items.Add("12")
                                                                ComboPolTerm.Items.Add("15")
                                                            End If
                                                            If Val(txtEntryAge.Text) = 61 Then
                                                                ComboPolTerm.Items.Clear()
                                                                ComboPolTerm.Items.Add("09")
                                                                ComboPolTerm.Items.Add("12")
                                                            End If
                                                            If Val(txtEntryAge.Text) = 62 Then
                                                                ComboPolTerm.Items.Clear()
                                                                ComboPolTerm.Items.Add("09")
                                                                ComboPolTerm.Items.Add("12")
                                                            End If
                                                            If Val(txtEntryAge.Text) = 63 Then
                                                                ComboPolTerm.Items.Clear()
                                                                ComboPolTerm.Items.Add("09")
                                                                ComboPolTerm.Items.Add("12")
                                                            End If

                                                            If Val(txtEntryAge.Text) = 64 Then
                                                                ComboPolTerm.Items.Clear()
                                                                ComboPolTerm.Items.Add("09")
                                                            End If

                                                            If Val(txtEntryAge.Text) = 65 Then
                                                                ComboPolTerm.Items.Clear()
                                                                ComboPolTerm.Items.Add("09")
                                                            End If

                                                            If Val(txtEntryAge.Text) = 66 Then
                                                                ComboPolTerm.Items.Clear()
                                                                ComboPolTerm.Items.Add("09")
                                                            End If
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("01")
                                                            ComboPPT.Text = "01"
                                                            ComboPPT.Enabled = False
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Single")
                                                            ComboMode.Text = "Single"
                                                            RadioSA.Checked = True
                                                            RadioPrm.Enabled = True
                                                            RadioMat.Enabled = True
                                                            cbLA.CheckState = CheckState.Checked
                                                            cbLA.Enabled = True
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = True
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = False
                                                            ' The bonus-rate box is emptied and disabled for
                                                            ' this plan, while the extra-rate box is checked and
                                                            ' open.
                                                            txtBonusRate.Text = ""
                                                            txtBonusRate.Enabled = False
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True

                                                        End If
                                                        ' Plan 913 fixes term 10 and premium term 01 by
                                                        ' index, with mode Single. It makes maturity amount
                                                        ' the only basis: RadioSA and RadioPrm are unchecked
                                                        ' and disabled, and RadioMat is checked. The
                                                        ' bonus-rate label and box are hidden, and the reset
                                                        ' shows them again on the next call.
                                                        If strplancode149 = "913" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()

                                                            ComboPolTerm.Items.Add("10")
                                                            ' SelectedIndex 0 is valid because exactly one item
                                                            ' was added just before, and the same holds for
                                                            ' ComboPPT below.
                                                            ComboPolTerm.SelectedIndex = 0

                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("01")
                                                            ComboPPT.SelectedIndex = 0
                                                            ComboPPT.Enabled = False
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Single")
                                                            ComboMode.Text = "Single"
                                                            RadioSA.Checked = False
                                                            RadioSA.Enabled = False
                                                            RadioPrm.Enabled = False
                                                            RadioPrm.Checked = False
                                                            RadioMat.Enabled = True
                                                            RadioMat.Checked = True
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = True
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = True
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = False
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = False
                                                            Lblprojectedbonusrate.Visible = False
                                                            txtBonusRate.Visible = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                        End If
                                                        ' Plan 809 presets term 10, premium term 01 and
                                                        ' Single. It disables the premium and maturity radio
                                                        ' buttons and opens the extra-rate box checked.
                                                        If strplancode149 = "809" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()

                                                            ComboPolTerm.Items.Add("10")
                                                            ComboPolTerm.Text = "10"

                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("01")
                                                            ComboPPT.Text = "01"
                                                            ComboPPT.Enabled = False
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Single")
                                                            ComboMode.Text = "Single"
                                                            RadioSA.Checked = True
                                                            RadioPrm.Enabled = False
                                                            RadioMat.Enabled = False
                                                            cbLA.CheckState = CheckState.Checked
                                                            cbLA.Enabled = True
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = True
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = False
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                        End If
                                                        ' Plan 186 uses FillPolTerm with Yearly and
                                                        ' Half-Yearly only. RadioPrm is checked first but
                                                        ' RadioSA last, which is the button left on when
                                                        ' both share a container. This branch writes nothing
                                                        ' to D1 and does not call EnableSettlementOption.
                                                        If strplancode149 = "186" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            FillPolTerm(txtPlanCode.Text)
                                                            ComboPPT.Enabled = True
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            RadioPrm.Checked = True
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                        End If
                                                        ' Plans 075, 820, 821, 093, 106, 107 and 108 each
                                                        ' offer one fixed term and one fixed premium term,
                                                        ' preselected through the combo text. 075 is 20/20,
                                                        ' 820 is 20/15, 821 is 25/20, 093 is 25/25, 106 is
                                                        ' 15/12, 107 is 20/15 and 108 is 25/18. All seven
                                                        ' offer four modes without Single and open FAB. For
                                                        ' 075, RadioMat is unchecked and disabled, and
                                                        ' RadioSA ends checked.
                                                        If strplancode149 = "075" Then
                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Text = "20"
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("20")
                                                            ComboPPT.Text = "20"
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = True
                                                            RadioMat.Checked = False
                                                            RadioMat.Enabled = False
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False

                                                        End If
                                                        ' For 820, RadioMat stays enabled. The three radio
                                                        ' buttons are checked in turn, and RadioSA, checked
                                                        ' last in the branch, is the one left on when they
                                                        ' share a container.
                                                        If strplancode149 = "820" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Text = "20"
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("15")
                                                            ComboPPT.Text = "15"
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = True
                                                            RadioMat.Checked = True
                                                            RadioMat.Enabled = True
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False

                                                        End If
                                                        ' 821 handles its radio buttons exactly as 820 does.
                                                        If strplancode149 = "821" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Text = "25"
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("20")
                                                            ComboPPT.Text = "20"
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = True
                                                            RadioMat.Checked = True
                                                            RadioMat.Enabled = True
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False

                                                        End If
                                                        ' 093 handles its radio buttons exactly as 075 does,
                                                        ' with RadioMat unchecked and disabled.
                                                        If strplancode149 = "093" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Text = "25"
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("25")
                                                            ComboPPT.Text = "25"
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = True
                                                            RadioMat.Checked = False
                                                            RadioMat.Enabled = False
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False

                                                        End If
                                                        ' 106, 107 and 108 uncheck RadioPrm and RadioMat and
                                                        ' disable RadioMat, so RadioSA is the only basis
                                                        ' left checked.
                                                        If strplancode149 = "106" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Text = "15"
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("12")
                                                            ComboPPT.Text = "12"
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = False
                                                            RadioMat.Checked = False
                                                            RadioMat.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                        End If
                                                        If strplancode149 = "107" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPolTerm.Text = "20"
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("15")
                                                            ComboPPT.Text = "15"
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = False
                                                            RadioMat.Checked = False
                                                            RadioMat.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                        End If
                                                        If strplancode149 = "108" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("25")
                                                            ComboPolTerm.Text = "25"
                                                            ComboPPT.Items.Clear()
                                                            ComboPPT.Items.Add("18")
                                                            ComboPPT.Text = "18"
                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = False
                                                            RadioMat.Checked = False
                                                            RadioMat.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                        End If
                                                        ' Plan 179 lists 12, 16 or 20 as both term and
                                                        ' premium term, and only when the last-birthday age
                                                        ' is above 13. Each is tested with an offset one and
                                                        ' a half times its term (18, 24 and 30) against a
                                                        ' next-birthday bound below 76. NBD 50 gives 12 and
                                                        ' 16, since 50 + 30 = 80 fails. For LBD 13 or less,
                                                        ' both lists stay empty.
                                                        If strplancode149 = "179" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPPT.Items.Clear()

                                                            If Val(txtLBD.Text) > 13 Then


                                                                ' The three offsets grow with the term, so a longer
                                                                ' choice passes only when every shorter one does,
                                                                ' and the list is always 12, or 12 and 16, or all
                                                                ' three.
                                                                If Val(txtNBD.Text) + 18 < 76 Then
                                                                    ComboPolTerm.Items.Add("12")
                                                                    ComboPPT.Items.Add("12")
                                                                End If
                                                                If Val(txtNBD.Text) + 24 < 76 Then
                                                                    ComboPolTerm.Items.Add("16")
                                                                    ComboPPT.Items.Add("16")
                                                                End If
                                                                If Val(txtNBD.Text) + 30 < 76 Then
                                                                    ComboPolTerm.Items.Add("20")
                                                                    ComboPPT.Items.Add("20")
                                                                End If
                                                            End If

                                                            ComboMode.Items.Clear()
                                                            ComboMode.Items.Add("Yearly")
                                                            ComboMode.Items.Add("Half-Yearly")
                                                            ComboMode.Items.Add("Quarterly")
                                                            ComboMode.Items.Add("M-ECS/SSS")
                                                            ComboMode.Text = ""
                                                            RadioSA.Checked = True
                                                            RadioPrm.Checked = False
                                                            RadioMat.Checked = False
                                                            RadioMat.Enabled = False
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                            D1.Item(0, 2).Value = False
                                                            D1.Item(0, 3).Value = False
                                                            D1.Item(0, 4).Value = False
                                                            ' The premium-term combo is filled but disabled, and
                                                            ' the extra-rate box is left unchecked but open.
                                                            ComboPPT.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = False
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = False
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = True
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = True
                                                            RadioSA.Checked = True
                                                        End If
                                                        ' Plan 192 offers terms 15 and 20 and the same two
                                                        ' values as premium terms. The premium-term combo is
                                                        ' disabled and neither list is preselected, and the
                                                        ' reset's mode list, with Single, is kept.
                                                        If strplancode149 = "192" Then

                                                            txtPlanCode.Text = Val(strplancode149).ToString
                                                            ComboPolTerm.Text = ""
                                                            ComboPolTerm.Items.Clear()
                                                            ComboPolTerm.Items.Add("15")
                                                            ComboPolTerm.Items.Add("20")
                                                            ComboPPT.Text = ""
                                                            ComboPPT.Items.Clear()

                                                            ComboPPT.Items.Add("15")
                                                            ComboPPT.Items.Add("20")

                                                            ComboPPT.Enabled = False
                                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                            cbLA.CheckState = CheckState.Unchecked
                                                            cbLA.Enabled = False
                                                            txtLArate.Text = ""
                                                            txtLArate.Enabled = False
                                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                                            CBIncludeFAB.Enabled = True
                                                            txtFABrate.Text = ""
                                                            txtFABrate.Enabled = True
                                                            RadioSA.Checked = True
                                                            D1.Item(0, 0).Value = True
                                                            D1.Item(0, 1).Value = True
                                                        End If

                                                    Else
                                                        ' Reached only by plan 165, which gets the same
                                                        ' settings as 825: FillPolTerm, the "Monthly
                                                        ' Premium" caption, M-ECS/SSS preset, the
                                                        ' sum-assured box disabled, and loyaltyPercentage
                                                        ' showing "%0 SA".
                                                        txtPlanCode.Text = Val(strplancode149).ToString
                                                        FillPolTerm(txtPlanCode.Text)
                                                        Lblprojectedbonusrate.Text = "Monthly Premium"

                                                        ComboPPT.Enabled = False
                                                        ComboMode.Items.Clear()
                                                        ComboMode.Items.Add("Yearly")
                                                        ComboMode.Items.Add("Half-Yearly")
                                                        ComboMode.Items.Add("Quarterly")
                                                        ComboMode.Items.Add("M-ECS/SSS")
                                                        ComboMode.Text = "M-ECS/SSS"
                                                        RadioSA.Checked = True

                                                        cbLA.CheckState = CheckState.Checked
                                                        cbLA.Enabled = True
                                                        txtLArate.Text = ""
                                                        txtLArate.Enabled = True
                                                        ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                                        CBIncludeFAB.Enabled = False
                                                        txtFABrate.Text = ""
                                                        txtFABrate.Enabled = False
                                                        D1.Item(0, 0).Value = True
                                                        D1.Item(0, 1).Value = True
                                                        txtBonusRate.Enabled = True
                                                        txtSA.Enabled = False
                                                        loyaltyPercentage.Visible = True
                                                        loyaltyPercentage.Text = "%0 SA"
                                                        EnableSettlementOption()

                                                    End If

                                                End If
                                            End If
                                        Else

                                            ' Reached only by plan 002, which is configured
                                            ' exactly as 005, with FillPolTerm receiving "2".
                                            txtPlanCode.Text = Val(strplancode149).ToString
                                            ComboPolTerm.Text = ""
                                            ComboPPT.Text = ""
                                            FillPolTerm(txtPlanCode.Text)
                                            ComboPPT.Enabled = True
                                            ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                                            cbLA.CheckState = CheckState.Unchecked
                                            cbLA.Enabled = False
                                            txtLArate.Text = ""
                                            txtLArate.Enabled = False
                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                            CBIncludeFAB.Enabled = True
                                            txtFABrate.Text = ""
                                            txtFABrate.Enabled = True
                                            RadioSA.Checked = True
                                            D1.Item(0, 0).Value = True
                                            D1.Item(0, 1).Value = True

                                            ComboMode.Items.Clear()
                                            ComboMode.Items.Add("Yearly")
                                            ComboMode.Items.Add("Half-Yearly")
                                            ComboMode.Items.Add("Quarterly")
                                            ComboMode.Items.Add("M-ECS/SSS")
                                            EnableSettlementOption()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' Reached only by plan 190. Terms 5 to 35 are tried and kept while next-birthday
                ' age plus term is below 71, so NBD 40 gives 5 to 30. The premium-term combo is
                ' disabled, and the modes are Yearly, Half-Yearly and Single.
                txtPlanCode.Text = Val(strplancode149).ToString
                ComboPolTerm.Text = ""
                ComboPPT.Text = ""
                ComboPolTerm.Items.Clear()
                Dim t As Integer = 4

                While t < 35
                    t = t + 1
                    If t + Val(txtNBD.Text) < 71 Then

                        ComboPolTerm.Items.Add(t)

                    End If
                End While
                ComboPPT.Enabled = False
                ComboMode.Items.Clear()
                ComboMode.Items.Add("Yearly")
                ComboMode.Items.Add("Half-Yearly")
                ComboMode.Items.Add("Single")
                ''  CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                cbLA.CheckState = CheckState.Unchecked
                cbLA.Enabled = False
                txtLArate.Text = ""
                txtLArate.Enabled = False
                ''CHECKBOX ENABLE FALSE TO DEFAULT (AFTER 149)
                CBIncludeFAB.CheckState = CheckState.Unchecked
                CBIncludeFAB.Enabled = False
                txtFABrate.Text = ""
                txtFABrate.Enabled = False
                RadioSA.Checked = True
                ComboSetOption.Enabled = False
                CB_SO.Enabled = False
                D1.Item(0, 0).Value = True
                D1.Item(0, 1).Value = False
                CBirr.Enabled = False
                txtBonusRate.Enabled = False

            End If
        End If

        ' Runs after every branch, and since at most one flag is True, it takes at most one arm.
        ' For 807 it shows the second-life boxes, enables the extra-rate box under the caption
        ' "Proj.LA.Rate", and shows loyaltyPercentage. It then fills terms through FillPolTerm,
        ' which receives "807", and rebuilds all five modes.
        If strAjeLA149 = True Then
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = True
            txtNBD2.Visible = True
            txtLBD2.Visible = True
            txtEntryAge2.Visible = True
            ''  CHECKBOX ENABLE TRUE [AFTER 149]
            cbLA.Enabled = True
            cbLA.Text = "Proj.LA.Rate"
            txtLArate.Enabled = True
            loyaltyPercentage.Visible = True
            ComboNameTitle2.Visible = True
            FillPolTerm(txtPlanCode.Text)
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboMode.Items.Add("Single")
            ' The reset hides txtLBD2 without clearing it, so this test reads whatever the box
            ' last held. When it is empty, a message asks for the child's name and date of birth
            ' and focus moves to the title combo. When it is filled, nothing more happens.
            If txtLBD2.Text <> "" Then

            Else
                MsgBox("Fill Child Name, DOB  & Calculate Child Age.", MsgBoxStyle.Information, m.strCompany)

                ComboNameTitle2.Focus()
            End If
        ElseIf staje = True Then
            ' For 089 the fields are shown and FillPolTerm runs, with no focus change or message.
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = True
            txtNBD2.Visible = True
            txtLBD2.Visible = True
            txtEntryAge2.Visible = True
            ComboNameTitle2.Visible = True
            FillPolTerm(txtPlanCode.Text)
        ElseIf aje184 = True Then
            ' The 184/185, 159, 102, 050 and 041 arms all show the full set of second-life boxes,
            ' keep txtLA02CSRNO hidden, and focus ComboNameTitle2.
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = True
            txtNBD2.Visible = True
            txtLBD2.Visible = True
            txtEntryAge2.Visible = True
            ComboNameTitle2.Visible = True
            ComboNameTitle2.Focus()
        ElseIf aje136 = True Then
            ' For 136 only txtLA2 and the title combo are shown. Unlike every other arm, this one
            ' sets the date and age boxes hidden.
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = False
            txtNBD2.Visible = False
            txtLBD2.Visible = False
            txtEntryAge2.Visible = False
            ComboNameTitle2.Visible = True
            txtLA2.Visible = True
            ComboNameTitle2.Focus()
        ElseIf aje159 = True Then
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = True
            txtNBD2.Visible = True
            txtLBD2.Visible = True
            txtEntryAge2.Visible = True
            ComboNameTitle2.Visible = True
            ComboNameTitle2.Focus()
        ElseIf aje102 = True Then
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = True
            txtNBD2.Visible = True
            txtLBD2.Visible = True
            txtEntryAge2.Visible = True
            ComboNameTitle2.Visible = True
            ComboNameTitle2.Focus()
        ElseIf aje050 = True Then
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = True
            txtNBD2.Visible = True
            txtLBD2.Visible = True
            txtEntryAge2.Visible = True
            ComboNameTitle2.Visible = True
            ComboNameTitle2.Focus()
        ElseIf aje041 = True Then
            txtLA2.Visible = True
            txtLA02CSRNO.Visible = False
            txtDOB2.Visible = True
            txtNBD2.Visible = True
            txtLBD2.Visible = True
            txtEntryAge2.Visible = True
            ComboNameTitle2.Visible = True
            ComboNameTitle2.Focus()
        End If
    End Sub
End Class
