' Keeps ComboPPT, ComboMode and several rate fields in step with the plan code in txtPlanCode
' whenever the user picks a term or a ComboPPT value. When ComboPolTerm changes, the form clears
' four amount boxes, rebuilds ComboPPT's item list by plan-specific rules, may set txtBonusRate or
' call CalBonusRate, and usually sends focus to ComboMode. When ComboPPT changes, a value of 1
' locks ComboMode to "Single", and for plan 102 it also shows the second set of "2" fields. The
' two handlers share only the form's controls, so ComboPPT gets its item list only once a term has
' been chosen.
Imports System.Security.Permissions
Imports System.Math
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Data.SqlClient

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in three stages: a flat run of independent plan checks that all execute, then a nested
    ''' chain from plan 802 down whose branches mostly end in Exit Sub, and finally the 805/806
    ''' branch. A plan code can therefore be handled twice. For example, 162 is rebuilt both in the
    ''' first run and again further down, and the later Clear means the second list is what remains.
    ''' </summary>
    Private Sub ComboPolTerm_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboPolTerm.SelectedIndexChanged
        ' ComboMode is re-enabled on every term change because ComboPPT_SelectedIndexChanged
        ' disables it whenever ComboPPT holds 1.
        ComboMode.Enabled = True
        ' These four boxes are emptied so that values tied to the previous term do not stay on
        ' screen next to the new one.
        txtDBR.Text = ""
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMatAmt.Text = ""
        ' Val ignores leading zeros, so "014" also matches 14 here. Checks written as string
        ' comparisons further down, such as "162", need the exact text.
        If Val(txtPlanCode.Text) = 14 Then
            ComboPPT.Items.Clear()
            ' For these plans the only item is the term itself, and it is also put into
            ' ComboPPT.Text so the user does not have to pick it.
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 814 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text

        End If
        If Val(txtPlanCode.Text) = 822 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 825 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If

        If Val(txtPlanCode.Text) = 823 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If

        If Val(txtPlanCode.Text) = 41 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 50 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 88 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If

        If Val(txtPlanCode.Text) = 89 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 90 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 91 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 102 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ' Plan 102 offers "01" as a second choice; picking it makes
            ' ComboPPT_SelectedIndexChanged show the "2" fields.
            ComboPPT.Items.Add("01")
            ComboPPT.Text = ComboPolTerm.Text
        End If
        If Val(txtPlanCode.Text) = 103 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If

        If Val(txtPlanCode.Text) = 133 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If

        ' ComboPPT.Text is not set here, so the user must choose. For example, a term of 30 gives
        ' the items "01" and "25", and a term of 20 gives "01" and "20".
        If Val(txtPlanCode.Text) = 136 Then
            ComboPPT.Items.Clear()
            If Val(ComboPolTerm.Text) < 25 Then
                ComboPPT.Items.Add("01")
                ComboPPT.Items.Add(ComboPolTerm.Text)
            Else
                ComboPPT.Items.Add("01")
                ComboPPT.Items.Add("25")

            End If
        End If
        If Val(txtPlanCode.Text) = 149 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
            ' Nothing in this handler hides txtSubsPrm again once it is shown for plan 149 or 815.
            txtSubsPrm.Visible = True
        Else

        End If
        If Val(txtPlanCode.Text) = 815 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
            txtSubsPrm.Visible = True
        Else

        End If
        If Val(txtPlanCode.Text) = 179 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Text = ComboPolTerm.Text
        End If
        ' Compares as text, so only the exact code "162" enters. Val turns a term of "05" into 5,
        ' which this block accepts.
        If txtPlanCode.Text = "162" Then
            If Val(ComboPolTerm.Text) = 5 Then
                ComboPPT.Items.Clear()
                ComboPPT.Items.Add("01")
                ComboPPT.Items.Add("02")
                ComboPPT.Items.Add("03")
            End If
            If Val(ComboPolTerm.Text) = 10 Then
                ComboPPT.Items.Clear()
                ComboPPT.Items.Add("01")
                ComboPPT.Items.Add("02")
                ComboPPT.Items.Add("03")
                ComboPPT.Items.Add("04")
                ComboPPT.Items.Add("06")
            End If
            If Val(ComboPolTerm.Text) = 15 Then
                ComboPPT.Items.Clear()
                ComboPPT.Items.Add("01")
                ComboPPT.Items.Add("02")
                ComboPPT.Items.Add("03")
                ComboPPT.Items.Add("04")
                ComboPPT.Items.Add("06")
                ComboPPT.Items.Add("08")
                ComboPPT.Items.Add("10")
            End If
            If Val(ComboPolTerm.Text) = 20 Then
                ComboPPT.Items.Clear()
                ComboPPT.Items.Add("01")
                ComboPPT.Items.Add("02")
                ComboPPT.Items.Add("03")
                ComboPPT.Items.Add("04")
                ComboPPT.Items.Add("06")
                ComboPPT.Items.Add("08")
                ComboPPT.Items.Add("10")
                ComboPPT.Items.Add("12")
            End If
            If Val(ComboPolTerm.Text) = 25 Then
                ComboPPT.Items.Clear()
                ComboPPT.Items.Add("01")
                ComboPPT.Items.Add("02")
                ComboPPT.Items.Add("03")
                ComboPPT.Items.Add("04")
                ComboPPT.Items.Add("06")
                ComboPPT.Items.Add("08")
                ComboPPT.Items.Add("10")
                ComboPPT.Items.Add("12")
                ComboPPT.Items.Add("16")
            End If
        End If
        ' Plan 168 offers three payment terms when the term is at least 10, and only "01" when it
        ' is below 10.
        If txtPlanCode.Text = "168" Then
            Dim ppt As String = ""
            ComboPPT.Items.Clear()
            If Val(ComboPolTerm.Text) >= 10 Then
                ComboPPT.Items.Add(ComboPolTerm.Text)
                ppt = Val(ComboPolTerm.Text) - 3
                If ppt.Length < 2 Then
                    ppt = "0" & ppt
                End If
                ComboPPT.Items.Add(ppt)
                ComboPPT.Items.Add("01")
            Else
                ComboPPT.Items.Add("01")
            End If
        End If
        ' From here down, later plan checks are nested. Plan 802 sets the list, moves focus to
        ' ComboMode and skips everything in the Else part.
        If Val(txtPlanCode.Text) = 802 Then
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(ComboPolTerm.Text)
            ComboPPT.Items.Add("01")
            ComboPPT.Text = ComboPolTerm.Text
            ComboMode.Focus()
        Else
            ' 805 and 806 skip this whole block and end up in the final Else, which offers the
            ' term alone and prompts for the mode.
            If txtPlanCode.Text <> "805" And txtPlanCode.Text <> "806" Then
                If Val(txtPlanCode.Text) = 807 Then
                    ComboPPT.Items.Clear()
                    ComboPPT.Items.Add(ComboPolTerm.Text)
                    ComboPPT.Items.Add("01")
                    ComboPPT.Text = ComboPolTerm.Text
                End If
                ' Plan 48 matches the exact strings "05" to "25", so a term typed as "5" gets no
                ' items. A term of 30 or more gets only "01"; for example, "20" yields 01, 05, 10
                ' and 15.
                If Val(txtPlanCode.Text) = 48 Then
                    ComboPPT.Items.Clear()
                    If ComboPolTerm.Text = "05" Then
                        ComboPPT.Items.Add("01")
                    ElseIf ComboPolTerm.Text = "10" Then
                        ComboPPT.Items.Add("01")
                        ComboPPT.Items.Add("05")
                    ElseIf ComboPolTerm.Text = "15" Then
                        ComboPPT.Items.Add("01")
                        ComboPPT.Items.Add("05")
                        ComboPPT.Items.Add("10")
                    ElseIf ComboPolTerm.Text = "20" Then
                        ComboPPT.Items.Add("01")
                        ComboPPT.Items.Add("05")
                        ComboPPT.Items.Add("10")
                        ComboPPT.Items.Add("15")
                    ElseIf ComboPolTerm.Text = "25" Then
                        ComboPPT.Items.Add("01")
                        ComboPPT.Items.Add("05")
                        ComboPPT.Items.Add("10")
                        ComboPPT.Items.Add("15")
                        ComboPPT.Items.Add("20")
                    ElseIf Val(ComboPolTerm.Text) >= 30 Then
                        ComboPPT.Items.Add("01")
                    End If
                    CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                    ' Leaving here keeps the later shared CalBonusRate call and the other plan
                    ' blocks from running a second time for plan 48.
                    Exit Sub
                End If
                If Val(txtPlanCode.Text) = 818 Then
                    ComboPPT.Items.Clear()
                    ' Below entry age 49 the term and "01" are both offered. Above that, the exact
                    ' strings "5" and "6" allow only "01", and a term of 7 or more brings the term
                    ' back. A term written "05" matches no branch and leaves the list empty.
                    If Val(txtEntryAge.Text) <= 48 Then
                        ComboPPT.Items.Add(ComboPolTerm.Text)
                        ComboPPT.Items.Add("01")
                    ElseIf ComboPolTerm.Text = "5" Then
                        ComboPPT.Items.Add("01")
                    ElseIf ComboPolTerm.Text = "6" Then
                        ComboPPT.Items.Add("01")
                    ElseIf Val(ComboPolTerm.Text) >= 7 Then
                        ComboPPT.Items.Add(ComboPolTerm.Text)
                        ComboPPT.Items.Add("01")
                    End If
                    CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                    Exit Sub
                End If
                ' Plan 811 does not exit early, but its Else is skipped, so after the prompt the
                ' handler reaches its end with no bonus-rate work.
                If txtPlanCode.Text = "811" Then
                    ComboPPT.Items.Clear()
                    ComboPPT.Items.Add(ComboPolTerm.Text)
                    ComboPPT.Text = ComboPolTerm.Text
                    MsgBox("Please select Mode of Premium Payment", vbInformation, m.strCompany)
                    ComboMode.Focus()
                Else
                    ' Plan 812 is sent to the Else near the end, which offers the term and "01"
                    ' and fixes the bonus rate at 50.
                    If txtPlanCode.Text <> "812" Then
                        If txtPlanCode.Text = "164" Or txtPlanCode.Text = "190" Then
                            ComboPPT.Items.Clear()
                            ComboPPT.Items.Add(ComboPolTerm.Text)
                            ComboPPT.Items.Add("01")
                            ComboPPT.Text = ComboPolTerm.Text
                            ComboPPT.Enabled = True
                            ' For plans 164 and 190, ComboSetOption and CB_SO are disabled, and
                            ' ComboPPT is enabled.
                            ComboSetOption.Enabled = False
                            CB_SO.Enabled = False
                        End If
                        If txtPlanCode.Text = "165" Then
                            ComboPPT.Text = ComboPolTerm.Text
                        End If
                        If txtPlanCode.Text = "186" Then
                            ComboPPT.Text = ""
                        End If
                        ' This second 162 block clears and rebuilds the list, so its result
                        ' replaces the one built by the first 162 block. It also empties
                        ' ComboPPT.Text and accepts both "05" and "5".
                        If txtPlanCode.Text = "162" Then
                            ComboPPT.Items.Clear()
                            ComboPPT.Text = ""
                            If ComboPolTerm.Text = "05" Or ComboPolTerm.Text = "5" Then
                                ComboPPT.Items.Add("01")
                                ComboPPT.Items.Add("02")
                                ComboPPT.Items.Add("03")
                            ElseIf ComboPolTerm.Text = "10" Then
                                ComboPPT.Items.Add("01")
                                ComboPPT.Items.Add("02")
                                ComboPPT.Items.Add("03")
                                ComboPPT.Items.Add("04")
                                ComboPPT.Items.Add("06")
                            ElseIf ComboPolTerm.Text = "15" Then
                                ComboPPT.Items.Add("01")
                                ComboPPT.Items.Add("02")
                                ComboPPT.Items.Add("03")
                                ComboPPT.Items.Add("04")
                                ComboPPT.Items.Add("06")
                                ComboPPT.Items.Add("08")
                                ComboPPT.Items.Add("10")
                            ElseIf ComboPolTerm.Text = "20" Then
                                ComboPPT.Items.Add("01")
                                ComboPPT.Items.Add("02")
                                ComboPPT.Items.Add("03")
                                ComboPPT.Items.Add("04")
                                ComboPPT.Items.Add("06")
                                ComboPPT.Items.Add("08")
                                ComboPPT.Items.Add("10")
                                ComboPPT.Items.Add("12")
                            ElseIf ComboPolTerm.Text = "25" Then
                                ComboPPT.Items.Add("01")
                                ComboPPT.Items.Add("02")
                                ComboPPT.Items.Add("03")
                                ComboPPT.Items.Add("04")
                                ComboPPT.Items.Add("06")
                                ComboPPT.Items.Add("08")
                                ComboPPT.Items.Add("10")
                                ComboPPT.Items.Add("12")
                                ComboPPT.Items.Add("16")
                            End If
                        End If
                        ' Plan 162 gets a fixed bonus rate of 50 and does not go through
                        ' CalBonusRate. Control then falls through to the Exit Sub after the 812
                        ' Else.
                        If txtPlanCode.Text = "162" Then
                            txtBonusRate.Text = 50
                        Else
                            ' Plan 167 skips every branch inside and reaches the Exit Sub at the
                            ' end of this Else without changing anything further.
                            If txtPlanCode.Text <> "167" Then
                                If txtPlanCode.Text <> "171" Then
                                    If txtPlanCode.Text = "179" Then
                                        txtLArate.Text = ""
                                        cbLA.CheckState = CheckState.Unchecked
                                    End If
                                    If txtPlanCode.Text = "184" Or txtPlanCode.Text = "185" Then
                                        Dim PPTRemain As Double
                                        Dim PPTRemainS As String
                                        ComboPPT.Items.Clear()
                                        ComboPPT.Items.Add("06")
                                        ' Worked example: a term of 20 with txtLBD holding 3 gives
                                        ' 20 - 3 - 5 = 12, so the items are "06" and "12". Unlike
                                        ' plan 168, the value is not zero-padded, so 9 shows as
                                        ' "9".
                                        PPTRemain = Val(ComboPolTerm.Text) - Val(txtLBD.Text) - 5
                                        PPTRemainS = PPTRemain.ToString
                                        ComboPPT.Items.Add(PPTRemainS)
                                        ComboPPT.Text = ""
                                        cbLA.CheckState = CheckState.Unchecked
                                        ' For 184 and 185 the cbLA option is unchecked and locked.
                                        ' The FAB controls are enabled, with CBIncludeFAB reset to
                                        ' unchecked.
                                        cbLA.Enabled = False
                                        txtLA.Enabled = False
                                        txtFABrate.Enabled = True
                                        CBIncludeFAB.Enabled = True
                                        CBIncludeFAB.CheckState = CheckState.Unchecked
                                        Label4.Text = "Maturity Age"
                                    End If
                                    If txtPlanCode.Text = "192" Then
                                        ComboPPT.Text = ComboPolTerm.Text
                                        txtLArate.Text = ""
                                        cbLA.CheckState = CheckState.Unchecked
                                        ' Plan 192 is limited to a single "Yearly" mode by
                                        ' replacing ComboMode's items outright.
                                        ComboMode.Items.Clear()
                                        ComboMode.Items.Add("Yearly")
                                        ComboMode.Text = "Yearly"
                                    End If
                                    If txtPlanCode.Text = "178" Then
                                        ComboPPT.Items.Clear()
                                        ComboPPT.Text = ""
                                        ' For plan 178 only terms 10, 15 and 20 produce items; any
                                        ' other term leaves ComboPPT empty with blank text.
                                        If Val(ComboPolTerm.Text) = 10 Then
                                            ComboPPT.Items.Add("01")
                                            ComboPPT.Items.Add("06")
                                            ComboPPT.Items.Add("10")
                                        End If
                                        If Val(ComboPolTerm.Text) = 15 Then
                                            ComboPPT.Items.Add("01")
                                            ComboPPT.Items.Add("06")
                                            ComboPPT.Items.Add("15")
                                        End If
                                        If Val(ComboPolTerm.Text) = 20 Then
                                            ComboPPT.Items.Add("01")
                                            ComboPPT.Items.Add("06")
                                            ComboPPT.Items.Add("20")
                                        End If
                                    End If
                                    If txtPlanCode.Text = "114" Then
                                        ComboPPT.Items.Clear()
                                        ComboPPT.Items.Add(ComboPolTerm.Text)
                                        ComboPPT.Text = ComboPolTerm.Text
                                    End If
                                    ' CalBonusRate runs for every plan that reaches this point
                                    ' except 165. It runs after the list setup above, and before
                                    ' the 114 and 817 adjustments below, so 114's fixed "100"
                                    ' overwrites whatever the call left in txtBonusRate.
                                    If txtPlanCode.Text <> "165" Then
                                        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                                    End If
                                    If txtPlanCode.Text = "114" Then
                                        txtBonusRate.Text = "100"
                                        CB_SO.Enabled = False
                                        ComboSetOption.Enabled = False
                                    End If
                                    If txtPlanCode.Text = "817" Then
                                        ' For 817, CalBonusRate runs here a second time with the
                                        ' same arguments, and then the settlement controls are
                                        ' disabled.
                                        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                                        CB_SO.Enabled = False
                                        ComboSetOption.Enabled = False
                                    End If
                                    If txtPlanCode.Text = "816" Then
                                        ' Plan 816 forces cbLA on with a rate of 130.
                                        cbLA.Checked = True
                                        txtLArate.Text = "130"
                                    End If

                                    Exit Sub
                                Else
                                    ' Plan 171: a term of 5 gets a bonus rate of 50, and any other
                                    ' term gets 55.
                                    If Val(ComboPolTerm.Text) <> 5 Then
                                        txtBonusRate.Text = 55
                                    Else
                                        txtBonusRate.Text = 50
                                    End If
                                    Exit Sub
                                End If
                                Exit Sub
                            End If
                        End If
                    Else
                        ' Branch for plan 812: ComboPPT is enabled and offered the term and "01",
                        ' but its Text is left unset.
                        ComboPPT.Enabled = True
                        ComboPPT.Items.Clear()
                        ComboPPT.Items.Add(ComboPolTerm.Text)
                        ComboPPT.Items.Add("01")
                        txtBonusRate.Text = "50"
                    End If
                    Exit Sub

                End If
            Else
                ' Branch for plans 805 and 806: the term becomes the only payment term. Unlike the
                ' other plans, the user is prompted with a message box before focus moves to
                ' ComboMode.
                ComboPPT.Enabled = True
                ComboPPT.Items.Clear()
                ComboPPT.Items.Add(ComboPolTerm.Text)
                ComboPPT.Text = ComboPolTerm.Text
                MsgBox("Now please select premium payment mode", vbInformation, m.strCompany)
                ComboMode.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses Val, so "01", "1" and "1.0" all count as 1. A ComboPPT value of 1 means a single
    ''' payment, so the mode is fixed to "Single" and ComboMode is disabled. Any other value clears
    ''' ComboMode.Text so that the user picks again.
    ''' </summary>
    Private Sub ComboPPT_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboPPT.SelectedIndexChanged
        ComboMode.Enabled = True
        If Val(ComboPPT.Text) = 1 Then
            ComboMode.Text = "Single"
            ComboMode.Enabled = False
        End If
        If Val(ComboPPT.Text) <> 1 Then
            ComboMode.Text = ""
        End If
        ' The second set of fields ending in 2, plus ComboNameTitle2, is shown only for plan 102
        ' with a ComboPPT value of 1. Nothing in this handler hides those fields when the value
        ' changes again.
        If Val(ComboPPT.Text) = 1 Then
            If txtPlanCode.Text = "102" Then
                txtLA2.Visible = True
                txtLA02CSRNO.Visible = True
                txtDOB2.Visible = True
                txtNBD2.Visible = True
                txtLBD2.Visible = True
                txtEntryAge2.Visible = True
                ComboNameTitle2.Visible = True
                ComboNameTitle2.Focus()
            End If
        End If
        ' The label is set again here, besides in the term handler, so it reads "Maturity Age" for
        ' 184 and 185 after any ComboPPT change.
        If txtPlanCode.Text = "184" Or txtPlanCode.Text = "185" Then
            Label4.Text = "Maturity Age"
        End If
        ' When the value is 1, ComboMode has just been disabled, and WinForms ignores Focus on a
        ' disabled control. In that case focus stays where it is.
        ComboMode.Focus()
    End Sub

End Class
