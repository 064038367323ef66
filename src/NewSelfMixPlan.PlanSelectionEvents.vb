' Keeps the plan-entry form consistent as the user types an age and picks a plan, a term and a
' premium paying term. A change of age rebuilds the plan list. Picking a plan copies its first
' three characters into txtPlan, and that code decides which option, sex, accident and PWB
' controls are shown. Option lists for plans 905, 861 and 953 are built from the age and CbPPT.
' TPRate reads the age, term, PPT and option choices, sets TP_Option and writes the looked-up rate
' into txtTP. Many steps here set control values that raise further change events, so one edit by
' the user can run several of these handlers in turn.
Imports Perfect_Agent_Plus.X
Imports System.Data.SQLite
Imports Perfect_Agent_Plus.CTPrate
Imports Perfect_Agent_Plus.perfectDBnew
Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changing either the 905 option or the sex recomputes the rate, because TPRate derives
    ''' TP_Option from both selections.
    ''' </summary>
    Private Sub ComboFor905_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFor905.SelectedIndexChanged
        TPRate()
    End Sub
    Private Sub ComboSex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSex.SelectedIndexChanged
        TPRate()
    End Sub
    ''' <summary>
    ''' Rebuilds the plan list for the new age, passing "M" as the third argument. Selecting index 0
    ''' raises CbPlan_SelectedIndexChanged, which then sets up the first plan's controls.
    ''' </summary>
    Private Sub txtEntryAge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAge.TextChanged
        CbPlan.Items.Clear()
        If txtAge.Text = "" Then
            CbPlan.Text = ""
            txtPlan.Text = ""
        Else
            perfectDBnew.PlanDB.comboBoxPlansInforceNew112(CbPlan, Val(txtAge.Text), "M")
            If CbPlan.Items.Count < 1 Then
                CbPlan.Text = ""
            Else
                ' Sorting is switched on after filling, so the item at index 0 is the first plan
                ' in sorted order, not the first one added.
                CbPlan.Sorted = True
                CbPlan.SelectedIndex = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lets only backspace (code 8) and the digits 0 to 9 (codes 48 to 57) through. Every other key
    ''' is marked handled, so txtAge receives only digits from typing.
    ''' </summary>
    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub CbPlan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbPlan.SelectedIndexChanged
        If CbPlan.Text = "" Then
            txtPlan.Text = ""
        Else
            ' The plan code is the first three characters of the combo text. Setting txtPlan
            ' raises txtPlan_TextChanged, which calls addTerm whenever the code actually changes.
            txtPlan.Text = Mid(CbPlan.Text, 1, 3)

            CheckAccSA.Enabled = True
            RadioSA.Text = "Sum Assured"
            Label9.Text = "Base Sum Assured"
            If txtPlan.Text = "937" Then
                CheckAccSA.Enabled = False
                RadioSA.Text = "Mat. S.A."
                Label9.Text = "Mat. Sum Assured"
            End If
            If txtPlan.Text = "934" Then
                lbl834.Visible = True
                ComboFor834.Visible = True
            Else
                lbl834.Visible = False
                ComboFor834.Visible = False
            End If

            ' The two 905 options get no default selection, so SelectedIndex stays -1 until the
            ' user picks one, and TPRate keeps TP_Option at 1.
            If txtPlan.Text = "905" Then
                ComboFor905.Items.Clear()
                ComboFor905.Items.Add("Level Sum Insured : The Basic Sum Assured remains same throughout the term.")
                ComboFor905.Items.Add("Increasing Sum Insured : 10% increase in Sum assured for 1st 5 Yr or till diagnosis of specified cancer.")
                lbl905.Text = "Option (Plan 905)"
                lbl905.Visible = True
                ComboFor905.Visible = True
                lblSex.Visible = True
                ComboSex.Visible = True
            Else
                lblSex.Visible = False
                ComboSex.Visible = False
                If txtPlan.Text = "861" Then
                    PlanOption861()
                Else
                    If txtPlan.Text = "953" Then
                        PlanOption853()
                    Else
                        lbl905.Visible = False
                        ComboFor905.Visible = False
                        lblSex.Visible = False
                        ComboSex.Visible = False
                    End If
                End If

            End If
            ' These plan codes show the accident rider fields with CheckADSA ticked and CheckAccSA
            ' cleared. All other plans hide and clear those fields.
            If txtPlan.Text = "945" Or txtPlan.Text = "947" Or txtPlan.Text = "948" Or txtPlan.Text = "953" Or txtPlan.Text = "860" Or txtPlan.Text = "861" Then
                ShowHide845("S")
                CheckAccSA.Checked = False
                CheckADSA.Checked = True
            Else
                CheckADSA.Checked = False
                ShowHide845("H")
            End If
            If txtPlan.Text = "932" Or txtPlan.Text = "934" Then
                ShowHidePWB("S")
            Else
                ShowHidePWB("H")
            End If
            ' Passes this form to NewSinglePlan.CallTR_CR once every control for the chosen plan
            ' has been set up.
            NewSinglePlan.CallTR_CR(Me)
        End If


        ConvertToPension()
    End Sub
    ''' <summary>
    ''' Fills the option combo from age bands. Ages 0–39 get Option 1 only, 40–60 get both options,
    ''' 61–65 get Option 2 only, and any other age gets nothing. A PPT of 1 replaces these with
    ''' single-premium options. For example, age 50 with PPT 1 leaves only Option B, which TPRate
    ''' maps to TP_Option 2.
    ''' </summary>
    Private Sub PlanOption861()
        ComboFor905.Items.Clear()
        ' Writing "0" into an empty age box raises txtAge.TextChanged, which rebuilds the plan
        ' list.
        If txtAge.Text = "" Then txtAge.Text = "0"
        Dim iAsz As Integer = Val(txtAge.Text)
        If iAsz >= 40 And iAsz <= 60 Then
            ComboFor905.Items.Add("Option 1 (Limited Premium)")
            ComboFor905.Items.Add("Option 2 (Limited Premium)")
            ComboFor905.SelectedIndex = 0
        End If
        If iAsz >= 0 And iAsz <= 39 Then
            ComboFor905.Items.Add("Option 1 (Limited Premium)")
            ComboFor905.SelectedIndex = 0
        End If
        If iAsz >= 61 And iAsz <= 65 Then
            ComboFor905.Items.Add("Option 2 (Limited Premium)")
            ComboFor905.SelectedIndex = 0
        End If
        ' The label and combo are shown only for plan 861.
        If txtPlan.Text = "861" Then
            lbl905.Text = "Option (Plan 861)"
            lbl905.Visible = True
            ComboFor905.Visible = True
        End If
        ' An empty PPT defaults to "5", so the limited-premium bands apply.
        If CbPPT.Text = "" Then CbPPT.Text = "5"
        Dim iAPPT As Integer = Val(CbPPT.Text)
        If iAPPT = 1 Then
            ComboFor905.Items.Clear()

            If iAsz >= 0 And iAsz <= 44 Then
                ComboFor905.Items.Add("Option A (Single Premium)")
                ComboFor905.Items.Add("Option B (Single Premium)")
                ComboFor905.SelectedIndex = 0
            End If
            If iAsz >= 45 And iAsz <= 70 Then
                ComboFor905.Items.Add("Option B (Single Premium)")
                ComboFor905.SelectedIndex = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same age-band pattern for plan 953. Ages 0–44 get option 1, 45–60 get both options, and
    ''' 61–65 get option 2. When PPT is 1 the combo is cleared and hidden, and TPRate then uses
    ''' TP_Option 0.
    ''' </summary>
    Private Sub PlanOption853()
        ComboFor905.Items.Clear()
        If txtAge.Text = "" Then txtAge.Text = "0"
        Dim iAsz As Integer = Val(txtAge.Text)
        If iAsz >= 45 And iAsz <= 60 Then
            ComboFor905.Items.Add("Limited Premium(Opt.:1)")
            ComboFor905.Items.Add("Limited Premium(Opt.:2)")
            ComboFor905.SelectedIndex = 0
        End If
        If iAsz >= 0 And iAsz <= 44 Then
            ComboFor905.Items.Add("Limited Premium(Opt.:1)")
            ComboFor905.SelectedIndex = 0
        End If
        If iAsz >= 61 And iAsz <= 65 Then
            ComboFor905.Items.Add("Limited Premium(Opt.:2)")
            ComboFor905.SelectedIndex = 0
        End If
        If txtPlan.Text = "953" Then
            lbl905.Text = "Option (Plan 953)"
            lbl905.Visible = True
            ComboFor905.Visible = True
        End If
        If CbPPT.Text = "" Then CbPPT.Text = "5"
        Dim iAPPT As Integer = Val(CbPPT.Text)
        If iAPPT = 1 Then
            ComboFor905.Items.Clear()
            lbl905.Visible = False
            ComboFor905.Visible = False
        End If
    End Sub
    Private Sub ConvertToPension()

    End Sub
    ''' <summary>
    ''' Always clears the five PWB premium boxes. "H" hides them and any other value shows them.
    ''' </summary>
    Private Sub ShowHidePWB(ByVal SV As String)
        txtYlyPWB.Text = ""
        txtHlyPWB.Text = ""
        txtQlyPWB.Text = ""
        txtEcsPWB.Text = ""
        txtSglPWB.Text = ""
        If SV = "H" Then
            txtYlyPWB.Visible = False
            txtHlyPWB.Visible = False
            txtQlyPWB.Visible = False
            txtEcsPWB.Visible = False
            txtSglPWB.Visible = False
        Else
            txtYlyPWB.Visible = True
            txtHlyPWB.Visible = True
            txtQlyPWB.Visible = True
            txtEcsPWB.Visible = True
            txtSglPWB.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Clears the five accident-rider premium boxes but not txtSaAD. "H" hides the checkbox, the SA
    ''' box and the premium boxes, and any other value shows them.
    ''' </summary>
    Private Sub ShowHide845(ByVal SV As String)
        txtYlyAD.Text = ""
        txtHlyAD.Text = ""
        txtQlyAD.Text = ""
        txtEcsAD.Text = ""
        txtSglAD.Text = ""
        If SV = "H" Then
            CheckADSA.Visible = False
            txtSaAD.Visible = False
            txtYlyAD.Visible = False
            txtHlyAD.Visible = False
            txtQlyAD.Visible = False
            txtEcsAD.Visible = False
            txtSglAD.Visible = False
        Else
            CheckADSA.Visible = True
            txtSaAD.Visible = True
            txtYlyAD.Visible = True
            txtHlyAD.Visible = True
            txtQlyAD.Visible = True
            txtEcsAD.Visible = True
            txtSglAD.Visible = True
        End If

    End Sub
    Private Sub CbTerm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbTerm.SelectedIndexChanged
        If CbTerm.Text = "" Then
        Else
            Dim Iplan As Integer
            Dim IArf As Integer
            Iplan = Val(txtPlan.Text)
            IArf = Val(CbTerm.Text)

            ' The bonus rate is refreshed before addPPT rebuilds the PPT choices for the new term.
            BonusRate()

            addPPT()
        End If

    End Sub
    Private Sub CbPPT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbPPT.SelectedIndexChanged
        If CbPPT.Text = "" Then
        Else
            ' The rate is recomputed first. Rebuilding the option list then sets SelectedIndex
            ' back to 0, which raises ComboFor905's event and runs TPRate again with the new
            ' options.
            TPRate()
            ' Only the option builder for the current plan runs. Each one shows the option combo
            ' only for its own plan.
            If txtPlan.Text = "953" Then PlanOption853()
            If txtPlan.Text = "861" Then PlanOption861()
            addMode()
        End If
    End Sub

    ''' <summary>
    ''' Val turns empty text into 0, so missing inputs reach the rate lookup as zeros.
    ''' </summary>
    Private Sub TPRate()
        Dim Iplan As Integer

        Dim Iage As Integer
        Dim Iterm As Integer
        Dim IPPT As Integer
        Iplan = Val(txtPlan.Text)
        Iage = Val(txtAge.Text)
        Iterm = Val(CbTerm.Text)
        IPPT = Val(CbPPT.Text)
        Dim TP As Double = 0
        ' For plan 934 the selected survival-benefit text adds 20, 40, 60 or 80 to the age before
        ' the lookup. Any other text leaves the age unchanged.
        If txtPlan.Text = "934" Then
            If ComboFor834.Text = "No Survival Benefit" Then Iage = Iage + 20
            If ComboFor834.Text = "5% SA Every 5 Year" Then Iage = Iage + 40
            If ComboFor834.Text = "10% SA Every 5 Year" Then Iage = Iage + 60
            If ComboFor834.Text = "15% SA Every 5 Year" Then Iage = Iage + 80
        End If

        ' Maps the sex and option indexes to 1–4: (0,0)→1, (1,0)→2, (0,1)→3, (1,1)→4. If either
        ' index is -1, TP_Option stays 1.
        If Iplan = 905 Then
            TP_Option = 1
            If ComboSex.SelectedIndex = 0 And ComboFor905.SelectedIndex = 0 Then TP_Option = 1
            If ComboSex.SelectedIndex = 1 And ComboFor905.SelectedIndex = 0 Then TP_Option = 2
            If ComboSex.SelectedIndex = 0 And ComboFor905.SelectedIndex = 1 Then TP_Option = 3
            If ComboSex.SelectedIndex = 1 And ComboFor905.SelectedIndex = 1 Then TP_Option = 4
        End If
        ' Plan 953 starts at 0 so that unmatched text or PPT 1 both give TP_Option 0.
        If Iplan = 953 Then
            TP_Option = 0
            If ComboFor905.Text = "Limited Premium(Opt.:1)" Then TP_Option = 1
            If ComboFor905.Text = "Limited Premium(Opt.:2)" Then TP_Option = 2
            If IPPT = 1 Then TP_Option = 0
        End If

        ' Plan 861 defaults to 1, which is the same value Option A gets.
        If Iplan = 861 Then
            TP_Option = 1
            If ComboFor905.Text = "Option A (Single Premium)" Then TP_Option = 1
            If ComboFor905.Text = "Option B (Single Premium)" Then TP_Option = 2
            If ComboFor905.Text = "Option 1 (Limited Premium)" Then TP_Option = 3
            If ComboFor905.Text = "Option 2 (Limited Premium)" Then TP_Option = 4
        End If

        TP = CTPrate.CTPRateTables.TPratesNew(Convert.ToString(Iplan), Convert.ToString(Iterm), Convert.ToString(IPPT), Convert.ToString(Iage))
        ' Plan 189 shows "N/A" even though the lookup has already run. Every other plan shows TP
        ' converted to text.
        If Iplan = 189 Then
            txtTP.Text = "N/A"
        Else
            txtTP.Text = TP
        End If
    End Sub

    Private Sub txtPlan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlan.TextChanged
        addTerm()
    End Sub
End Class
