' Drives the chain of dependent choice lists on a single-plan quotation form. Picking an entry in
' CbPlan copies its first three characters into txtPlan, and txtPlan's TextChanged handler
' rebuilds the term list through addTerm and its per-plan helpers. Each list ends by setting
' SelectedIndex to 0 after being refilled, which fires the next SelectedIndexChanged handler: the
' term selection fills the premium-paying-term list in addPPT, and that selection runs addMode to
' fill the payment modes. The plan code in txtPlan and the age in txtAge, both read with Val, are
' the shared state every step consults, so each list reflects the age present when it is built.
' For plans 861 and 953, ComboFor905 is rebuilt by PlanOption861 and PlanOption853 when the plan
' or paying term changes, and FAB is called after each of the three main lists is refilled.
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form


#Region "Add Term, PPT,Mode"
    Private Sub CbPlan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbPlan.SelectedIndexChanged
        ' An empty plan text blanks txtPlan and skips all plan-specific setup, but
        ' ConvertToPension below still runs and, finding no listed code, leaves toPension hidden.
        If CbPlan.Text = "" Then
            txtPlan.Text = ""
        Else
            ' Keeps the first three characters, so an entry starting "905" gives "905". Setting
            ' the text raises txtPlan_TextChanged at once when the value changes, so addTerm and
            ' the whole term, paying-term and mode chain finish before the lines below.
            ' PlanOption861 and PlanOption853 therefore read the freshly chosen CbPPT value.
            txtPlan.Text = Mid(CbPlan.Text, 1, 3)

            ' Resets the sum-assured captions and the accident checkbox to their defaults first,
            ' so choosing another plan after 937 undoes the override that follows.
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
            ' Only 905 gets a fixed two-entry option list and the sex selector. 861 and 953 get
            ' age-dependent lists from their helpers, which also set lbl905 and ComboFor905
            ' visibility, and every other plan hides the option combo.
            If txtPlan.Text = "905" Then
                ComboFor905.Items.Clear()
                ComboFor905.Items.Add("Level Sum Insured : The Basic Sum Assured remains same throughout the term.")
                ComboFor905.Items.Add("Increasing Sum Insured : 10% increase in Sum assured for 1st 5 Yr or till diagnosis of specified cancer.")
                lbl905.Text = "Option (Plan 905)"
                lbl905.Visible = True
                ComboFor905.Visible = True
                lblSex.Visible = True
                ComboSex.Visible = True
            ElseIf txtPlan.Text = "861" Then
                lblSex.Visible = False
                ComboSex.Visible = False
                Call PlanOption861()
            ElseIf txtPlan.Text = "953" Then
                lblSex.Visible = False
                ComboSex.Visible = False
                Call PlanOption853()
            Else
                lbl905.Visible = False
                ComboFor905.Visible = False
                lblSex.Visible = False
                ComboSex.Visible = False
            End If

            ' These six plans show the group toggled by ShowHide845, with CheckADSA ticked and
            ' CheckAccSA cleared. All other plans hide that group and clear CheckADSA, so the
            ' checkbox state follows the plan either way.
            If txtPlan.Text = "945" Or txtPlan.Text = "947" _
               Or txtPlan.Text = "948" Or txtPlan.Text = "953" Or txtPlan.Text = "860" Or txtPlan.Text = "861" Then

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


            Call CallTR_CR(Me)
        End If
        ' Sits outside the If, so the pension toggle is reset even when the plan is cleared.
        ConvertToPension()
    End Sub
    ''' <summary>
    ''' Fills ComboFor905 for plan 861 from the age and paying term. Ages 0–39 get Option 1, 40–60
    ''' get Options 1 and 2, 61–65 get Option 2, and any other age leaves the list empty. With a
    ''' paying term of 1, the list is replaced by single-premium options: ages 0–44 get A and B, and
    ''' 45–70 get B only. For example, age 50 with PPT 1 ends with just Option B selected.
    ''' </summary>
    Private Sub PlanOption861()
        ComboFor905.Items.Clear()
        ' Writes "0" back into an empty age box, so the age field is changed as a side effect.
        If txtAge.Text = "" Then txtAge.Text = "0"
        Dim intAge As Integer = Val(txtAge.Text)

        If intAge >= 40 And intAge <= 60 Then
            ComboFor905.Items.Add("Option 1 (Limited Premium)")
            ComboFor905.Items.Add("Option 2 (Limited Premium)")
            ComboFor905.SelectedIndex = 0
        End If
        If intAge >= 0 And intAge <= 39 Then
            ComboFor905.Items.Add("Option 1 (Limited Premium)")
            ComboFor905.SelectedIndex = 0
        End If
        If intAge >= 61 And intAge <= 65 Then
            ComboFor905.Items.Add("Option 2 (Limited Premium)")
            ComboFor905.SelectedIndex = 0
        End If
        If txtPlan.Text = "861" Then
            lbl905.Text = "Option (Plan 861)"
            lbl905.Visible = True
            ComboFor905.Visible = True
        End If

        ' An empty paying term is filled with "5", which is also written into CbPPT and keeps the
        ' limited-premium list.
        If CbPPT.Text = "" Then CbPPT.Text = "5"
        Dim intPPT As Integer = Val(CbPPT.Text)
        If intPPT = 1 Then
            ComboFor905.Items.Clear()
            If intAge >= 0 And intAge <= 44 Then
                ComboFor905.Items.Add("Option A (Single Premium)")
                ComboFor905.Items.Add("Option B (Single Premium)")
                ComboFor905.SelectedIndex = 0
            End If
            If intAge >= 45 And intAge <= 70 Then
                ComboFor905.Items.Add("Option B (Single Premium)")
                ComboFor905.SelectedIndex = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Follows the same pattern as PlanOption861 for plan 953, with different age bands: 0–44 get
    ''' option 1, 45–60 get both, and 61–65 get option 2. A paying term of 1 empties the list and
    ''' hides it and its label instead of offering single-premium choices.
    ''' </summary>
    Private Sub PlanOption853()

        ComboFor905.Items.Clear()
        If txtAge.Text = "" Then txtAge.Text = "0"
        Dim intAge As Integer = Val(txtAge.Text)
        If intAge >= 45 And intAge <= 60 Then
            ComboFor905.Items.Add("Limited Premium(Opt.:1)")
            ComboFor905.Items.Add("Limited Premium(Opt.:2)")
            ComboFor905.SelectedIndex = 0
        End If
        If intAge >= 0 And intAge <= 44 Then
            ComboFor905.Items.Add("Limited Premium(Opt.:1)")
            ComboFor905.SelectedIndex = 0
        End If
        If intAge >= 61 And intAge <= 65 Then
            ComboFor905.Items.Add("Limited Premium(Opt.:2)")
            ComboFor905.SelectedIndex = 0
        End If
        If txtPlan.Text = "953" Then
            lbl905.Text = "Option (Plan 953)"
            lbl905.Visible = True
            ComboFor905.Visible = True
        End If

        If CbPPT.Text = "" Then CbPPT.Text = "5"
        Dim intPPT As Integer = Val(CbPPT.Text)
        If intPPT = 1 Then
            ComboFor905.Items.Clear()
            lbl905.Visible = False
            ComboFor905.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Unchecks and hides toPension, then shows it only for the listed plan codes. The Case Else
    ''' exit changes nothing further, so any other code, including an empty one, leaves it hidden
    ''' and unchecked.
    ''' </summary>
    Private Sub ConvertToPension()
        toPension.Checked = False
        toPension.Visible = False
        Select Case txtPlan.Text

            Case "914", "915", "916", "937", "917", "920", "921", "931", "827", "943", "944", "946", "930", "932", "933", "936", "938", "941"

                toPension.Visible = True
            Case Else
                Exit Sub

        End Select
    End Sub
    ''' <summary>
    ''' Does nothing while the term text is empty. Otherwise BonusRate runs before addPPT rebuilds
    ''' the paying-term list from the newly chosen term.
    ''' </summary>
    Private Sub CbTerm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbTerm.SelectedIndexChanged
        If CbTerm.Text = "" Then
            Exit Sub
        End If
        Dim PlanNo, Term As Integer
        PlanNo = Val(txtPlan.Text)
        Term = Val(CbTerm.Text)

        BonusRate()
        addPPT()
    End Sub
    ''' <summary>
    ''' Reached after addPPT selects index 0 and whenever the user picks another paying term. TPRate
    ''' runs before the option list and the mode list are rebuilt.
    ''' </summary>
    Private Sub CbPPT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbPPT.SelectedIndexChanged
        If CbPPT.Text = "" Then Exit Sub

        TPRate()
        ' Each call clears and refills ComboFor905, so only the chosen plan's own option list is
        ' rebuilt here.
        If txtPlan.Text = "953" Then PlanOption853()
        If txtPlan.Text = "861" Then PlanOption861()
        addMode()
    End Sub

    Private Sub txtPlan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlan.TextChanged

        Call addTerm()

    End Sub
    ''' <summary>
    ''' Rebuilds the term list for the plan in txtPlan and the age in txtAge, after first setting
    ''' the radio buttons, annuity fields and return panel for that plan. Each helper adds only the
    ''' terms its age limits allow; the first entry is then selected, which drives the paying-term
    ''' and mode lists.
    ''' </summary>
    Private Sub addTerm()
        ' doCrear runs before the empty-plan check, so it also runs when the plan is cleared.
        Call doCrear()
        If txtPlan.Text = "" Then Exit Sub
        txtFAB.Text = "0"

        Dim PlanNo As Integer = Val(txtPlan.Text)
        ' Checking RadioSA or RadioPrm raises its CheckedChanged handler when the state changes,
        ' and that handler clears the sum assured, premium and maturity boxes.
        If PlanNo = 189 Then
            btnAnnuty.Enabled = True
            txtAnnuity.Text = "1"
            'When select Plan 189 than Single Premium Radio Button Select automatically
            RadioSA.Enabled = False
            RadioMat.Enabled = False
            RadioPrm.Enabled = True
            RadioPrm.Checked = True

        Else
            RadioSA.Enabled = True
            RadioMat.Enabled = True
            RadioPrm.Enabled = True
            RadioSA.Checked = True
            txtAnnuity.Text = ""
            btnAnnuty.Enabled = False
        End If
        ' Runs after the If/Else above, so for 935 it overrides the defaults that branch just set
        ' and leaves only the premium radio usable.
        If PlanNo = 935 Then
            btnAnnuty.Enabled = False
            txtAnnuity.Text = ""
            RadioSA.Enabled = False
            CheckBox1.Enabled = False
            RadioMat.Enabled = False
            RadioPrm.Enabled = True
            RadioPrm.Checked = True
        End If

        If PlanNo = 818 Then
            btnAnnuty.Enabled = True
            txtAnnuity.Text = "1"
            RadioSA.Enabled = True
            RadioMat.Enabled = True
            RadioPrm.Enabled = True
            RadioSA.Checked = True
            ' ComboBox1 must hold at least five items here, or the assignment throws
            ' ArgumentOutOfRangeException.
            ComboBox1.SelectedIndex = 4
            PnelReturn.Visible = True
        Else
            ComboBox1.SelectedIndex = 0
            PnelReturn.Visible = False

        End If
        ' TermForFAB is 18 minus the age for ages 0 to 7, and 10 from age 8 up; for example, age 3
        ' gives 15. A negative age leaves it 0. It is used only as plan 917's shortest term.
        Dim TermForFAB As Integer = 0

        Dim age As Integer = Val(txtAge.Text)
        If age = 0 Then
            TermForFAB = 18
        End If
        If age = 1 Then
            TermForFAB = 17
        End If
        If age = 2 Then
            TermForFAB = 16
        End If
        If age = 3 Then
            TermForFAB = 15
        End If
        If age = 4 Then
            TermForFAB = 14
        End If
        If age = 5 Then
            TermForFAB = 13
        End If
        If age = 6 Then
            TermForFAB = 12
        End If
        If age = 7 Then
            TermForFAB = 11
        End If
        If age > 7 Then
            TermForFAB = 10
        End If
        ' Used as the single term for plans 189 and 945; for example, age 30 gives 70.
        Dim PolicyTerm As Integer = 100 - age
        ' Plans with no Case here, such as 935, get no term from this method.
        Select Case PlanNo
            Case 914
                Call Term(12, 35, 75)
            Case 915
                Call Term(15, 35, 75)
            Case 916
                Call Term916(age)
            Case 917
                Call Term(TermForFAB, 25, 75)
            Case 818
                Call Term818(age)
            Case 920
                Call Term(20, 20, 70)
            Case 921
                Call Term(25, 25, 70)
            Case 822
                Call Term(5, 25, 65)
            Case 823
                Call Term(5, 35, 70)
            Case 826
                Call Term(12, 12, 57)
            Case 827
                Call Term(10, 20, 70)
            Case 930
                Call Term830(age)
            Case 932
                Call Term832(age)
            Case 931
                Call Term(12, 12, 62)
            Case 933
                Call Term(13, 25, 65)
            Case 934
                Call Term832(age)
            Case 835
                Call Term(10, 20, 60)
            Case 936
                Call Term836(age)
            Case 937
                Call Term(15, 15, 60)
            Case 938
                Call Term(12, 20, 65)
            Case 941
                Call Term841(age)
            Case 189
                CbTerm.Items.Add(PolicyTerm)
            Case 943
                Call Term(10, 20, 70)
            Case 944
                Call Term(10, 20, 70)
            Case 945
                CbTerm.Items.Add(PolicyTerm)
            Case 946
                CbTerm.Items.Add("12")
            Case 905
                Call Term905(age)
            Case 947
                Call Term847(age)
            Case 948
                Call Term847(age)
            Case 953
                Call Term(10, 18, 75)
            Case 860
                Call TermlistNew(15, 20, 18, 75, age)
            Case 861
                ' Plan 861 allows maturity up to age 80 instead of 75 when the entrant is over 65.
                If age > 65 Then
                    Call TermlistNew(10, 25, 18, 80, age)
                Else
                    Call TermlistNew(10, 25, 18, 75, age)
                End If

        End Select
        ' The list must hold at least one term, or this throws ArgumentOutOfRangeException. When
        ' the selection changes, it raises CbTerm_SelectedIndexChanged, so BonusRate and addPPT
        ' run before BonusRate and FAB run again here.
        CbTerm.SelectedIndex = 0
        Call BonusRate()
        Call FAB()
    End Sub

    ''' <summary>
    ''' Tries terms 10 to 30, because i is incremented before the test, and keeps those whose
    ''' maturity age i + ages lies from 50 to 75. For example, age 50 gives terms 10 to 25, and age
    ''' 30 gives 20 to 30.
    ''' </summary>
    Private Sub Term905(ByVal ages As Integer)

        Dim i As Integer = 9
        While i < 30
            i += 1
            If i + ages < 76 AndAlso i + ages > 49 Then
                CbTerm.Items.Add(Convert.ToString(i))
            End If
        End While
    End Sub
    ''' <summary>
    ''' Adds every term from num1 to num2 inclusive whose sum with the age in txtAge does not exceed
    ''' num3, the maximum maturity age. For plan 914, Term(12, 35, 75) at age 45 adds 12 to 30, and
    ''' at age 60 adds 12 to 15. Items go in as Integer values, unlike the String items of the
    ''' fixed-list helpers, and readers take CbTerm.Text through Val either way.
    ''' </summary>
    Private Sub Term(ByVal num1 As Integer, ByVal num2 As Integer, ByVal num3 As Integer)

        While num1 < num2 + 1
            If num1 + Val(txtAge.Text) <= num3 Then
                CbTerm.Items.Add(num1)
                num1 += 1
            Else
                num1 += 1
            End If
        End While
    End Sub
    ''' <summary>
    ''' Works like Term but uses the passed age and bounds the maturity age on both sides,
    ''' inclusive. Plan 860 at age 1 passes terms 15 to 20 and maturity 18 to 75, so 15 and 16 are
    ''' skipped (maturity 16 and 17) and 17 to 20 are added.
    ''' </summary>
    Public Sub TermlistNew(ByVal StartTerm As Integer, ByVal EndTerm As Integer, ByVal MinAgeMat As Integer, ByVal MaxAgeMat As Integer, ByVal CurrAge As Integer)
        Dim terms = New List(Of String)
        While StartTerm < EndTerm + 1
            If StartTerm + CurrAge >= MinAgeMat AndAlso StartTerm + CurrAge <= MaxAgeMat Then
                CbTerm.Items.Add(StartTerm)
                StartTerm += 1
            Else
                StartTerm += 1
            End If
        End While
    End Sub
    ''' <summary>
    ''' Tries terms 5 to 35 and keeps those giving a maturity age from 55 to 65. Age 40 yields 15 to
    ''' 25, and any age above 60 yields none.
    ''' </summary>
    Private Sub Term818(ByVal ages As Integer)
        Dim i As Integer = 4
        While i < 35
            i += 1
            If i + ages < 66 AndAlso i + ages > 54 Then
                CbTerm.Items.Add(Convert.ToString(i))
            End If
        End While
    End Sub
    ''' <summary>
    ''' Offers fixed term steps that shrink with age: up to 60 gives 9, 12 and 15; 61 to 63 gives 9
    ''' and 12; and 64 or more gives 9 alone.
    ''' </summary>
    Private Sub Term916(ByVal ages As Integer)

        If ages <= 60 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
            CbTerm.Items.Add("15")
        End If

        If ages = 61 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
        End If
        If ages = 62 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
        End If
        If ages = 63 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
        End If
        If ages >= 64 Then
            CbTerm.Items.Add("9")
        End If

    End Sub
    ''' <summary>
    ''' Up to 41 gives 16, 20 and 24; 42–45 gives 16 and 20; and 46 and above gives 16 only. Each
    ''' age falls in exactly one branch, so no term is added twice.
    ''' </summary>
    Private Sub Term841(ByVal ages As Integer)

        If ages <= 41 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
            CbTerm.Items.Add("24")
        End If

        If ages = 42 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If
        If ages = 43 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If
        If ages = 44 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If
        If ages = 45 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If
        If ages >= 46 Then
            CbTerm.Items.Add("16")
        End If

    End Sub
    ''' <summary>
    ''' Offers even terms 14 to 20, dropping the longest as age rises: up to 45 gets all four, 46–48
    ''' gets up to 18, 49–51 gets up to 16, and 52 and above gets 14 only.
    ''' </summary>
    Private Sub Term847(ByVal ages As Integer)

        If ages <= 45 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
            CbTerm.Items.Add("20")
        End If

        If ages = 46 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
        End If
        If ages = 47 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
        End If
        If ages = 48 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
        End If
        If ages = 49 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
        End If
        If ages = 50 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
        End If
        If ages = 51 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
        End If

        If ages >= 52 Then
            CbTerm.Items.Add("14")
        End If

    End Sub
    ''' <summary>
    ''' Up to 50 gives 16, 21 and 25; 51–54 gives 16 and 21; and 55 and above gives 16 only.
    ''' </summary>
    Private Sub Term836(ByVal ages As Integer)

        If ages <= 50 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
            CbTerm.Items.Add("25")
        End If

        If ages = 51 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If
        If ages = 52 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If
        If ages = 53 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If
        If ages = 54 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If
        If ages >= 55 Then
            CbTerm.Items.Add("16")
        End If

    End Sub
    ''' <summary>
    ''' Called for plan 930: up to 54 gives 12, 16 and 21; 55–59 gives 12 and 16; and 60 and above
    ''' gives 12 only.
    ''' </summary>
    Private Sub Term830(ByVal ages As Integer)

        If ages <= 54 Then
            CbTerm.Items.Add("12")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If

        If ages >= 55 And ages <= 59 Then
            CbTerm.Items.Add("12")
            CbTerm.Items.Add("16")
        End If

        If ages >= 60 Then
            CbTerm.Items.Add("12")
        End If

    End Sub
    ''' <summary>
    ''' Offers a single term equal to 25 minus the age; for example, age 8 gives "17". It is used
    ''' for plans 932 and 934, and an age of 25 or more gives a zero or negative term.
    ''' </summary>
    Private Sub Term832(ByVal ages As Integer)

        Dim strTerm As String = CType(25 - ages, String)
        CbTerm.Items.Add(strTerm)

    End Sub

    ''' <summary>
    ''' Rebuilds the premium-paying-term list from the plan, age and selected term. For several
    ''' plans the paying term equals the term, single-premium plans get "1", and others use per-plan
    ''' tables. Selecting the first entry raises CbPPT_SelectedIndexChanged, so TPRate, the option
    ''' list and addMode all run before FAB is called here.
    ''' </summary>
    Private Sub addPPT()
        CbPPT.Items.Clear()
        Dim PlanNo, ages, Term As Integer
        PlanNo = Val(txtPlan.Text)
        ages = Val(txtAge.Text)
        Term = Val(CbTerm.Text)

        If PlanNo = 914 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 915 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 822 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 823 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 827 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If

        If PlanNo = 932 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 835 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 916 Then
            CbPPT.Items.Add("1")
        End If


        If PlanNo = 917 Then
            CbPPT.Items.Add("1")
        End If

        If PlanNo = 931 Then
            CbPPT.Items.Add("1")
        End If
        If PlanNo = 826 Then
            CbPPT.Items.Add("1")
        End If
        If PlanNo = 189 Then
            CbPPT.Items.Add("1")
        End If
        If PlanNo = 920 Then
            CbPPT.Items.Add("15")
        End If
        If PlanNo = 921 Then
            CbPPT.Items.Add("20")
        End If
        If PlanNo = 818 Then
            CbPPT.Items.Add(CbTerm.Text)
            CbPPT.Items.Add("1")
        End If
        ' For ages 58 and 59 the choice depends on the term: 12 allows only 9, 16 allows 8 or 9,
        ' and a term of 21 adds nothing.
        If PlanNo = 930 Then

            If ages <= 57 Then
                CbPPT.Items.Add("8")
                CbPPT.Items.Add("9")
            End If
            If ages = 58 Or ages = 59 Then

                If Term = 12 Then
                    CbPPT.Items.Add("9")
                End If
                If Term = 16 Then
                    CbPPT.Items.Add("8")
                    CbPPT.Items.Add("9")
                End If
            End If
            If ages >= 60 Then
                CbPPT.Items.Add("9")
            End If
        End If
        ' The age windows overlap, so several paying terms can appear. Age 12 gets 20, 25 and 30,
        ' age 52 gets only 15, and age 56 or more gets none.
        If PlanNo = 945 Then
            If ages >= 15 And ages <= 55 Then
                CbPPT.Items.Add("15")
            End If
            If ages >= 10 And ages <= 50 Then
                CbPPT.Items.Add("20")
            End If
            If ages >= 5 And ages <= 45 Then
                CbPPT.Items.Add("25")
            End If
            If ages >= 0 And ages <= 40 Then
                CbPPT.Items.Add("30")
            End If
        End If
        ' Plans 933, 934 and 860 derive the paying term arithmetically and add it as a number; for
        ' example, a 25-year term for 933 gives 22.
        If PlanNo = 933 Then
            CbPPT.Items.Add(Val(CbTerm.Text) - 3)
        End If
        If PlanNo = 934 Then
            CbPPT.Items.Add(Val(CbTerm.Text) - 5)
        End If
        If PlanNo = 936 And Term = 16 Then
            CbPPT.Items.Add("10")
        End If
        If PlanNo = 936 And Term = 21 Then
            CbPPT.Items.Add("15")
        End If
        If PlanNo = 936 And Term = 25 Then
            CbPPT.Items.Add("16")
        End If

        If PlanNo = 937 Then
            CbPPT.Items.Add("1")
        End If
        If PlanNo = 938 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 941 Then
            If Term = 16 Then
                CbPPT.Items.Add("10")
            End If
            If Term = 20 Then
                CbPPT.Items.Add("12")
            End If
            If Term = 24 Then
                CbPPT.Items.Add("15")
            End If
        End If
        If PlanNo = 943 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        If PlanNo = 944 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If

        If PlanNo = 946 Then
            CbPPT.Items.Add("1")
        End If
        ' For 947 and 948 the paying term is four years less than the term, one entry for each of
        ' the four terms Term847 can offer.
        If PlanNo = 947 Or PlanNo = 948 Then
            If Term = 14 Then
                CbPPT.Items.Add("10")
            End If
            If Term = 16 Then
                CbPPT.Items.Add("12")
            End If
            If Term = 18 Then
                CbPPT.Items.Add("14")
            End If
            If Term = 20 Then
                CbPPT.Items.Add("16")
            End If

        End If
        If PlanNo = 905 Then
            CbPPT.Items.Add(CbTerm.Text)
        End If
        ' "5" is listed first and so becomes the default, while "1" is offered only up to age 44.
        If PlanNo = 953 Then
            CbPPT.Items.Add("5")
            If ages <= 44 Then
                CbPPT.Items.Add("1")
            End If
        End If
        If PlanNo = 860 Then
            CbPPT.Items.Add(Val(CbTerm.Text) - 5)
        End If
        ' Over 65, only the single payment is offered, which addMode turns into the Single mode.
        If PlanNo = 861 Then
            If ages > 65 Then
                CbPPT.Items.Add("1")
            Else
                CbPPT.Items.Add("5")
                CbPPT.Items.Add("1")
            End If
        End If
        ' An empty list, as for a plan or term matching no entry above, makes this assignment
        ' throw ArgumentOutOfRangeException.
        CbPPT.SelectedIndex = 0
        Call FAB()
    End Sub
    ''' <summary>
    ''' Fills the payment-mode list from the plan and the selected paying term. Regular-premium
    ''' plans get four modes, 822, 823 and 905 get only yearly and half-yearly, and single-premium
    ''' plans get Single. Plans 861, 818 and 953 switch between these by paying term; for example,
    ''' 953 with PPT 5 gets the four regular modes, while PPT 1 gets Single.
    ''' </summary>
    Private Sub addMode()
        CbMode.Items.Clear()

        Dim PlanNo, ages, PPT As Integer
        PlanNo = Val(txtPlan.Text)
        ages = Val(txtAge.Text)
        PPT = Val(CbPPT.Text)
        ' Plan 861 falls into two groups depending on PPT, so with a paying term other than 5 or 1
        ' it gets no mode.
        If ((PlanNo = 861 And PPT = 5) Or PlanNo = 860 Or PlanNo = 914 _
            Or PlanNo = 915 Or PlanNo = 920 Or PlanNo = 921 Or PlanNo = 827 Or PlanNo = 930 Or PlanNo = 932 Or PlanNo = 933 Or PlanNo = 934 Or PlanNo = 835 Or PlanNo = 936 Or PlanNo = 938 Or PlanNo = 941 Or PlanNo = 943 Or PlanNo = 944 Or PlanNo = 945 Or PlanNo = 947 Or PlanNo = 948) Then
            CbMode.Items.Add("Yearly")
            CbMode.Items.Add("Half-Yearly")
            CbMode.Items.Add("Quarterly")
            CbMode.Items.Add("ECS/SSS")
        End If
        If PlanNo = 822 Or PlanNo = 823 Or PlanNo = 905 Then
            CbMode.Items.Add("Yearly")
            CbMode.Items.Add("Half-Yearly")
        End If
        If (PlanNo = 861 And PPT = 1) Or PlanNo = 916 Or PlanNo = 917 _
            Or PlanNo = 826 Or PlanNo = 189 Or PlanNo = 931 Or PlanNo = 937 Or PlanNo = 946 Then
            CbMode.Items.Add("Single")
        End If
        If PlanNo = 818 Or PlanNo = 953 Then
            If PPT = 1 Then
                CbMode.Items.Add("Single")
            Else
                CbMode.Items.Add("Yearly")
                CbMode.Items.Add("Half-Yearly")
                CbMode.Items.Add("Quarterly")
                CbMode.Items.Add("ECS/SSS")
            End If
        End If
        CbMode.SelectedIndex = 0
        Call FAB()
    End Sub
#End Region

    ''' <summary>
    ''' Hides the two plan-dependent groups, fills the fixed title and ComboTRH lists with their
    ''' defaults, and takes the quotation number from Common.CountNextValue. The three SelectedIndex
    ''' assignments at the end need their combos to hold items at load time; ComboFor905 is later
    ''' cleared and refilled by the plan handlers.
    ''' </summary>
    Private Sub NewSinglePlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ShowHide845("H")
        Call ShowHidePWB("H")
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        ' The blank entry lets the title be left empty.
        txttitle.Items.Add("")
        txttitle.Text = "Mr."
        RadioSA.Checked = True

        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "30.9"
        QID.Text = Common.CountNextValue("NewQuotations")
        Call TR_CR_NOT_SHOW(Me)
        ComboFor834.SelectedIndex = 0
        ComboFor905.SelectedIndex = 0
        ComboSex.SelectedIndex = 0
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    ''' <summary>
    ''' Each of the three radio handlers enables only its own input box and clears all three. It
    ''' does not test Checked, so it runs whenever its button gains or loses the check.
    ''' </summary>
    Private Sub RadioSA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioSA.CheckedChanged
        txtSA.Enabled = True
        txtPrm.Enabled = False
        txtMat.Enabled = False
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMat.Text = ""
    End Sub

    Private Sub RadioPrm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioPrm.CheckedChanged
        txtSA.Enabled = False
        txtPrm.Enabled = True
        txtMat.Enabled = False
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMat.Text = ""
    End Sub

    Private Sub RadioMat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioMat.CheckedChanged
        txtSA.Enabled = False
        txtPrm.Enabled = False
        txtMat.Enabled = True
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMat.Text = ""
    End Sub

    ''' <summary>
    ''' Accepts only backspace (code 8) and the digits 0–9 (codes 48–57). Any other typed key,
    ''' including a decimal point, is swallowed by setting Handled. The premium and maturity boxes
    ''' use the same filter.
    ''' </summary>
    Private Sub txtSA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSA.KeyPress
        If (Not (Asc(e.KeyChar) = 8)) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If

        End If
    End Sub

    Private Sub txtPrm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrm.KeyPress
        If (Not (Asc(e.KeyChar) = 8)) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If

        End If
    End Sub

    Private Sub txtMat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMat.KeyPress
        If (Not (Asc(e.KeyChar) = 8)) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If

        End If
    End Sub
End Class
