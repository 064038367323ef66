' Computes modal premiums for plans 807 and 812 and wires up form events that preset the terms and
' mode for certain plan codes. Each calculation reads the mode, terms, sum assured and dates from
' the form's controls, rounds the entry age and looks up one rate row from an OleDb table. It then
' writes the basic premium, any rider premiums, 3.09 percent of the total and the grand total back
' to text boxes. The age and rate go into the shared fields Age and TPrate. The 807 path reads
' cirRate and PWBRate only after calling calcirRate807 and FINDPWBriderRate, so those calls must
' stay ahead of their use. Load fills the mode and plan lists, then copies the policy details from
' POLICY_MASTER.
Imports System.Data.OleDb
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    ' --------------Procedures to Calculate TP for 807----------------
    Private Sub calprm807()
        ' Plan 807 premium: basic premium from the rate table, then accident, CIR and PWB riders,
        ' then 3.09 percent on the total. Nothing is computed when no mode is chosen; the user
        ' gets a message and focus moves to the mode box.
        Dim SA, AA, TR, CIRSA As Double
        Dim n, t, pt, pt1 As Integer
        Dim dummy, pm As String
        Dim MySelect As String
        Dim MyCommand As OleDbCommand
        Dim rs As OleDbDataReader
        Dim objConn As OleDbConnection
        Dim j As Double
        If (pmMODE.Text <> "") Then
            dummy = "807"
            pt = pmpolicyterm.Text
            pt1 = pmpremiumterm.Text
            ' Only the first letter of the mode text drives the later factors, so all three
            ' "Monthly - ..." entries behave alike.
            pm = Mid(pmMODE.Text, 1, 1)
            ' ------------Find entry age
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' The age is rounded to the nearest birthday using diffmm and diffyyyy, read right
            ' after CalAge runs: 29 years 7 months gives 30, and 29 years 5 months gives 29.
            If (diffmm >= 6) Then
                Age = (diffyyyy + 1)
            Else : Age = diffyyyy
            End If
            EntryAge.Text = Age
            n = Age
            If (dummy = "807") Then
                ' Raises the sum assured to the 100000 floor before rounding, writing the new
                ' value back into the box.
                If (Val(PMSumAssured.Text) < 100000) Then
                    PMSumAssured.Text = "100000"
                End If
            End If
            ' Rounds the sum assured down to a multiple of 5000, e.g. 123456 leaves 3456 over and
            ' becomes 120000.
            If (Val(PMSumAssured.Text) Mod 5000) > 0 Then
                PMSumAssured.Text = Val(PMSumAssured.Text) - Val(PMSumAssured.Text) Mod 5000
            End If
            SA = Val(PMSumAssured.Text)
            AA = 0
            ' -----------------Find TP rate
            n = Val(EntryAge.Text)
            ' The rate row is keyed by policy term, premium term and entry age. If no row matches,
            ' TPrate stays 0.
            MySelect = "select rate from TPrates807 where  policyterm =" & pt & " and premiumterm =" & pt1 & " and age=" & n
            objConn = New OleDbConnection(u.strConnXLDB)
            If (objConn.State = ConnectionState.Closed) Then
                objConn.Open()
            End If
            MyCommand = New OleDbCommand(MySelect, objConn)
            rs = MyCommand.ExecuteReader()
            rs.Read()
            TPrate = 0
            If rs.HasRows Then
                TPrate = rs("rate")
            End If
            ' The connection is closed and disposed as soon as the single rate is read, so every
            ' call opens a fresh one.
            objConn.Close()
            objConn.Dispose()
            objConn = Nothing
            MyCommand.Dispose()
            MyCommand = Nothing
            ' --------------Find Factor hy
            t = 0
            ' t is the number of instalments a year that divides the annual premium: Yearly and
            ' Single 1, Half Yearly 2, Quarterly 4, Monthly 12.
            If (pm = "Y") Then
                t = 1
            ElseIf (pm = "S") Then
                t = 1
            ElseIf (pm = "H") Then
                t = 2
            ElseIf (pm = "Q") Then
                t = 4
            ElseIf (Mid(pm, 1, 1) = "M") Then
                t = 12
            End If
            ' ------------Find MODE Extra
            TR = 0
            ' TR is a percentage taken off the rate: 2 for Yearly, 1 for Half Yearly, 0 otherwise.
            If pm <> "Y" Then
                TR = (If(pm = "H", 1, 0))
            Else : TR = 2
            End If
            CIRSA = 0
            ' CIRSA is a per-thousand amount taken off the rate by sum-assured band. Single gets 4
            ' for 200000 to 495000 and 6 from 500000; the other modes get 2 and 3.
            If pm = "S" Then
                If (Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) <= 495000) Then
                    CIRSA = 4
                ElseIf (Val(PMSumAssured.Text) >= 500000) Then
                    CIRSA = 6
                End If
            Else
                If (Val(PMSumAssured.Text) >= 200000 And Val(PMSumAssured.Text) <= 495000) Then
                    CIRSA = 2
                ElseIf (Val(PMSumAssured.Text) >= 500000) Then
                    CIRSA = 3
                End If
            End If
            ' Example: rate 50, Half Yearly, SA 300000 gives (50 - 0.5 - 2) * 300000 / 1000 =
            ' 14250, halved to 7125.
            AA = ((TPrate - TPrate * TR / 100 - CIRSA) * SA) / 1000
            AA = AA / t
            AA = Math.Round(AA)
            txtBasicSAModalPremium.Text = AA
            ' ----------- ACCIDENTAL BENEFIT
            j = Val(PMSumAssured.Text)
            If j > 5000000 Then
                j = 5000000
            End If
            If (j Mod 5000) > 0 Then
                j = j - (j Mod 5000)
            End If
            ' The AB box is unchecked below 25000 or outside ages 18 to 50. The AB amounts below
            ' are still filled regardless of the box.
            If j < 25000 Then
                cbAB.Checked = False
            End If
            If ((Val(EntryAge.Text) < 18) Or (Val(EntryAge.Text) > 50)) Then
                cbAB.Checked = False
            End If
            ' Single mode zeroes the AB sum assured and blanks its premium. Otherwise the fields
            ' are filled only when the premium term exceeds 1, at 0.5 per thousand, so 250000
            ' gives 125.
            If (pmMODE.Text = "Single") Then
                j = "0"
                txtABsa.Text = "0"
                txtABprm.Text = ""
            Else
                If (Val(pmpremiumterm.Text) > 1) Then
                    txtABsa.Text = j
                    txtABprm.Text = Math.Round((j * 0.5) / 1000)
                End If
            End If
            Dim TA As Double = 0
            ' CIR and PWB apply only for ages 18 to 50 with age plus policy term at most 60 and a
            ' term of at least 10. Age 45 with term 20 fails because 65 exceeds 60.
            If ((Val(EntryAge.Text) >= 18) And (Val(EntryAge.Text) <= 50) And (Val(EntryAge.Text) + Val(pmpolicyterm.Text) <= 60) And (Val(pmpolicyterm.Text) >= 10)) Then
                ' The CIR sum assured is the policy sum assured clamped to 50000 to 500000.
                TA = Val(PMSumAssured.Text)
                If (TA < 50000) Then
                    TA = 50000
                ElseIf (TA > 500000) Then
                    TA = 500000
                End If
                ' The PWB base is the basic modal premium plus the AB sum assured.
                txtPWBsa.Text = Val(txtBasicSAModalPremium.Text) + Val(txtABsa.Text)
            Else
                cbCIR.Checked = False
                txtCIRsa.Text = ""
                txtCIRprm.Text = ""
                cbPWB.Checked = False
                txtPWBprm.Text = ""
                txtPWBsa.Text = ""
            End If
            Call calcirRate807()
            ' CIRSA is reused as a per-thousand discount on cirRate: 0.25 for 100000 to 199999 and
            ' 0.5 from 200000. When the eligibility test failed, TA is 0 and the CIR premium comes
            ' out as 0.
            If TA > 99999 And TA < 200000 Then
                CIRSA = 0.25
            ElseIf (TA > 199999) Then
                CIRSA = 0.5
            End If
            ' Example: TA 300000 with cirRate 3 gives 300000 * 2.5 / 1000 = 750.
            txtCIRprm.Text = Math.Round((TA * (cirRate - CIRSA)) / 1000)
            Call FINDPWBriderRate(EntryAge, pt, pt1)
            txtPWBprm.Text = Math.Round((Val(txtPWBsa.Text) * PWBRate) / 100)
            ' The total is pushed to POLICY_MASTER so the policy form shows the same figure.
            txtTotalModalPremium.Text = Val(txtBasicSAModalPremium.Text) + Val(txtABprm.Text) + Val(txtCIRprm.Text) + Val(txtPWBprm.Text)
            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
            lblST.Visible = True
            txtST.Visible = True
            txtST.Text = Math.Round(Val(txtTotalModalPremium.Text) * 3.09 / 100)
            txtTotal.Text = Val(txtST.Text) + Val(txtTotalModalPremium.Text)
        Else : MsgBox("Mode Blank", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
        End If
    End Sub

    ' ------------------Procedures to Calculate TP for 812-----------
    Private Sub calprm812()
        ' Plan 812 premium: basic premium only. Every rider box and field is cleared, and the
        ' total is the basic premium plus 3.09 percent.
        Dim SA, AA, TR, CIRSA As Double
        Dim n, t, pt, pt1 As Integer
        Dim pm As String
        Dim MySelect As String
        Dim MyCommand As OleDbCommand
        Dim rs As OleDbDataReader
        Dim objConn As OleDbConnection
        If (pmMODE.Text <> "") Then
            pt = pmpolicyterm.Text
            pt1 = pmpremiumterm.Text
            pm = Mid(pmMODE.Text, 1, 1)
            n = 0
            ' Single mode needs at least 150000 and forces the premium term to 1, in both the box
            ' and pt1, so the lookup below uses 1. Other modes need 100000. Each change is shown
            ' to the user.
            If (pm = "S") Then
                If (Val(PMSumAssured.Text) < 150000) Then
                    PMSumAssured.Text = "150000"
                    MsgBox("Sum Assured altered to minimum of 1,50,000", MsgBoxStyle.Information, u.strCompany)
                End If
                pmpremiumterm.Text = "1"
                pt1 = 1
            Else
                If (Val(PMSumAssured.Text) < 100000) Then
                    PMSumAssured.Text = "100000"
                    MsgBox("Sum Assured altered to minimum of 1,00,000", MsgBoxStyle.Information, u.strCompany)
                End If
            End If
            If (Val(PMSumAssured.Text) Mod 5000) > 0 Then
                PMSumAssured.Text = Val(PMSumAssured.Text) - Val(PMSumAssured.Text) Mod 5000
                MsgBox("SA made multiple of 5000", MsgBoxStyle.Information, u.strCompany)
            End If
            SA = Val(PMSumAssured.Text)
            AA = 0
            ' ---------------Find Age
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            If (diffmm >= 6) Then
                Age = (diffyyyy + 1)
            Else : Age = diffyyyy
            End If
            EntryAge.Text = Age
            ' ---------Get TP Rate 
            n = Age
            ' This table uses different column names from the 807 table. An unmatched row again
            ' leaves TPrate at 0.
            MySelect = "select tprate from TPrates812 where  polterm =" & pt & " and prmterm =" & pt1 & " and entryage=" & n
            objConn = New OleDbConnection(u.strConnXLDB)
            If (objConn.State = ConnectionState.Closed) Then
                objConn.Open()
            End If
            MyCommand = New OleDbCommand(MySelect, objConn)
            rs = MyCommand.ExecuteReader()
            rs.Read()
            TPrate = 0
            If rs.HasRows Then
                TPrate = rs("tprate")
            End If
            objConn.Close()
            objConn.Dispose()
            objConn = Nothing
            MyCommand.Dispose()
            MyCommand = Nothing
            ' --------------Find Factor hy
            t = 0
            If (pm = "Y") Then
                t = 1
            ElseIf (pm = "S") Then
                t = 1
            ElseIf (pm = "H") Then
                t = 2
            ElseIf (pm = "Q") Then
                t = 4
            ElseIf (Mid(pm, 1, 1) = "M") Then
                t = 12
            End If
            ' ------------Find MODE Extra
            TR = 0
            ' Same mode reduction as 807: 2 percent for Yearly, 1 for Half Yearly.
            If pm <> "Y" Then
                If (pm = "H") Then
                    TR = 1
                End If
            Else : TR = 2
            End If
            CIRSA = 0
            ' A single large-SA band here: from 300000 the deduction is 2 per thousand, or 5 for
            ' Single.
            If pm <> "S" Then
                CIRSA = If(SA >= 300000, 2, 0)
            Else : CIRSA = If(SA >= 300000, 5, 0)
            End If
            AA = ((TPrate - TPrate * TR / 100 - CIRSA) * SA) / 1000
            AA = AA / t
            AA = Math.Round(AA)
            txtBasicSAModalPremium.Text = AA
            txtTotalModalPremium.Text = AA
            Dim STAX As Double
            ' Rounded to whole units, e.g. a 10000 premium gives 309.
            STAX = Math.Round(Val(txtBasicSAModalPremium.Text) * 3.09 / 100)
            ' ---------------Make Riders Blank
            cbCIR.Checked = False
            cbTRsa.Checked = False
            cbPWB.Checked = False
            txtCIRsa.Text = ""
            txtTRSA.Text = ""
            txtPWBsa.Text = ""
            txtCIRprm.Text = ""
            txtTRprm.Text = ""
            txtPWBprm.Text = ""
            ' --------------------------
            lblST.Visible = True
            lblTotal.Visible = True
            txtST.Visible = True
            txtTotal.Visible = True
            txtST.Text = STAX.ToString
            ' Adds the unrounded AA double and STAX directly rather than re-reading the text
            ' boxes.
            txtTotal.Text = (AA + STAX)
        Else : MsgBox("Mode Blank", MsgBoxStyle.Information, u.strCompany)
            pmMODE.Focus()
        End If
    End Sub

    ' --------------------------
    Private Sub pmdobmm_KeyUp(sender As Object, e As KeyEventArgs) Handles pmdobmm.KeyUp
        ' Plan 102 locks both term boxes whenever the birth month or year is typed.
        If pmPLANCODE.Text = "102" Then
            pmpolicyterm.Enabled = False
            pmpremiumterm.Enabled = False
        End If
    End Sub

    Private Sub pmdobyyyy_KeyUp(sender As Object, e As KeyEventArgs) Handles pmdobyyyy.KeyUp
        If pmPLANCODE.Text = "102" Then
            pmpolicyterm.Enabled = False
            pmpremiumterm.Enabled = False
        End If
    End Sub

    Private Sub pmMODE_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles pmMODE.SelectedIndexChanged
        ' Fixed terms per plan: 106 is 15/12, 107 is 20/15, 108 is 25/18. Plans 175 and 171 force
        ' Single mode with premium term "01". The same block is repeated in the two plan-code
        ' handlers below, so any change must be made in all three.
        If pmPLANCODE.Text = "106" Then
            pmpolicyterm.Text = "15"
            pmpremiumterm.Text = "12"
        End If
        If pmPLANCODE.Text = "107" Then
            pmpolicyterm.Text = "20"
            pmpremiumterm.Text = "15"
        End If
        If pmPLANCODE.Text = "108" Then
            pmpolicyterm.Text = "25"
            pmpremiumterm.Text = "18"
        End If
        If pmPLANCODE.Text = "175" Then
            pmMODE.Text = "Single"
            pmpremiumterm.Text = "01"
        End If
        If pmPLANCODE.Text = "171" Then
            pmMODE.Text = "Single"
            pmpremiumterm.Text = "01"
        End If
    End Sub

    Private Sub pmPLANCODE_LostFocus(sender As System.Object, e As System.EventArgs) Handles pmPLANCODE.LostFocus
        ' Reapplies the plan defaults when the plan box is left after typing, which may not raise
        ' SelectedIndexChanged.
        If pmPLANCODE.Text = "106" Then
            pmpolicyterm.Text = "15"
            pmpremiumterm.Text = "12"
        End If
        If pmPLANCODE.Text = "107" Then
            pmpolicyterm.Text = "20"
            pmpremiumterm.Text = "15"
        End If
        If pmPLANCODE.Text = "108" Then
            pmpolicyterm.Text = "25"
            pmpremiumterm.Text = "18"
        End If
        If pmPLANCODE.Text = "175" Then
            pmMODE.Text = "Single"
            pmpremiumterm.Text = "01"
        End If
        If pmPLANCODE.Text = "171" Then
            pmMODE.Text = "Single"
            pmpremiumterm.Text = "01"
        End If
    End Sub


    Private Sub pmPLANCODE_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles pmPLANCODE.SelectedIndexChanged
        If pmPLANCODE.Text = "106" Then
            pmpolicyterm.Text = "15"
            pmpremiumterm.Text = "12"
        End If
        If pmPLANCODE.Text = "107" Then
            pmpolicyterm.Text = "20"
            pmpremiumterm.Text = "15"
        End If
        If pmPLANCODE.Text = "108" Then
            pmpolicyterm.Text = "25"
            pmpremiumterm.Text = "18"
        End If
        If pmPLANCODE.Text = "175" Then
            pmMODE.Text = "Single"
            pmpremiumterm.Text = "01"
        End If
        If pmPLANCODE.Text = "171" Then
            pmMODE.Text = "Single"
            pmpremiumterm.Text = "01"
        End If
    End Sub

    Private Sub PremiumCalculation_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Hides the child-age and age-extra controls, which no code here uses.
        Label10.Visible = False
        txtChildAgewhenPolicyMatures.Visible = False
        cbAgeExtra.Visible = False
        txtAgeExtraPrm.Visible = False

        ' AB starts checked. calprm807 unchecks it when age or amount rules fail.
        cbAB.Checked = True
        ' The first letters Y, H, Q, M and S of these entries are what the premium routines test.
        pmMODE.Items.Add("Yearly")
        pmMODE.Items.Add("Half Yearly")
        pmMODE.Items.Add("Quarterly")
        pmMODE.Items.Add("Monthly - Ordinary")
        pmMODE.Items.Add("Monthly - SSS")
        pmMODE.Items.Add("Monthly - ECS")
        pmMODE.Items.Add("Single")
        ' --------------------Plan List------------------------------
        pmPLANCODE.Items.Add("002")
        pmPLANCODE.Items.Add("005")
        pmPLANCODE.Items.Add("008")
        pmPLANCODE.Items.Add("014")
        pmPLANCODE.Items.Add("041")
        pmPLANCODE.Items.Add("048")
        pmPLANCODE.Items.Add("050")
        pmPLANCODE.Items.Add("075")
        pmPLANCODE.Items.Add("088")
        pmPLANCODE.Items.Add("089")
        pmPLANCODE.Items.Add("090")
        pmPLANCODE.Items.Add("091")
        pmPLANCODE.Items.Add("093")
        pmPLANCODE.Items.Add("102")
        pmPLANCODE.Items.Add("103")
        pmPLANCODE.Items.Add("106")
        pmPLANCODE.Items.Add("107")
        pmPLANCODE.Items.Add("108")
        pmPLANCODE.Items.Add("114")
        pmPLANCODE.Items.Add("133")
        pmPLANCODE.Items.Add("136")
        pmPLANCODE.Items.Add("149")
        pmPLANCODE.Items.Add("159")
        pmPLANCODE.Items.Add("162")
        pmPLANCODE.Items.Add("164")
        pmPLANCODE.Items.Add("165")
        pmPLANCODE.Items.Add("167")
        pmPLANCODE.Items.Add("168")
        pmPLANCODE.Items.Add("171")
        pmPLANCODE.Items.Add("175")
        pmPLANCODE.Items.Add("178")
        pmPLANCODE.Items.Add("179")
        pmPLANCODE.Items.Add("184")
        pmPLANCODE.Items.Add("185")
        pmPLANCODE.Items.Add("186")
        pmPLANCODE.Items.Add("190")
        pmPLANCODE.Items.Add("192")
        pmPLANCODE.Items.Add("807")
        pmPLANCODE.Items.Add("810")
        pmPLANCODE.Items.Add("812")
        ' ------------Fetch Data from Policy Master----------------------
        pmdocdd.Text = POLICY_MASTER.txtDOCdd.Text
        pmdocmm.Text = POLICY_MASTER.txtDOCmm.Text
        pmdocyyyy.Text = POLICY_MASTER.txtDOCyyyy.Text
        pmdobdd.Text = POLICY_MASTER.txtDOBdd.Text
        pmdobmm.Text = POLICY_MASTER.txtDOBmm.Text
        pmdobyyyy.Text = POLICY_MASTER.txtDOByyyy.Text
        pmPLANCODE.Text = POLICY_MASTER.txtPlanCode.Text
        pmMODE.Text = POLICY_MASTER.ComboMode.Text
        pmpolicyterm.Text = POLICY_MASTER.txtPolTerm.Text
        pmpremiumterm.Text = POLICY_MASTER.txtPrmTerm.Text
    End Sub
    Private Sub ZeroALL()
        ' Clears the basic and total premiums and the CIR, TR and PWB fields. The AB fields, tax
        ' and grand total are left as they are.
        txtBasicSAModalPremium.Text = ""
        txtTotalModalPremium.Text = ""
        cbCIR.Checked = False
        cbTRsa.Checked = False
        cbPWB.Checked = False
        txtCIRsa.Text = ""
        txtTRSA.Text = ""
        txtPWBsa.Text = ""
        txtCIRprm.Text = ""
        txtTRprm.Text = ""
        txtPWBsa.Text = ""
        txtPWBprm.Text = ""
    End Sub
End Class
