' Builds the ready-reckoner premium popup and drives the rider checkboxes on the single-plan form.
' A click on a grid cell takes term and PPT from that row and sum assured from the column header,
' runs Pre_Cal, calDAB and calMt, scales the sums by a plan-dependent factor, formats them with IC
' and shows them in a message box. Each rider checkbox handler either zeroes its text boxes or
' fills them from a rider premium function, then calls ServiceTax and then duTotal. The shared
' routines find CheckTRSA and CheckCirSA by name on any form, then uncheck them and enable or
' disable them by plan code.
Imports Perfect_Agent_Plus.AllCal
Imports Perfect_Agent_Plus.Common
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups digits with the last three together and pairs before that, so "1234567" (length 7)
    ''' becomes "12,34,567". Spaces are removed first. Non-numeric text comes back stripped, and
    ''' all-space input falls to that branch and returns "". Numeric text longer than 12 characters
    ''' matches no case and returns "". There is no As clause, so the result is typed Object.
    ''' </summary>
    Private Function IC(ByVal a As String)
        Dim fn As String = ""
        If a.Length > 0 Then
            a = Replace(a, " ", "")
            If IsNumeric(a) = True Then
                If a.Length = 0 Then fn = a
                If a.Length = 1 Then fn = a
                If a.Length = 2 Then fn = a
                If a.Length = 3 Then fn = a
                If a.Length = 4 Then fn = Mid(a, 1, 1) & "," & Mid(a, 2, 3)
                If a.Length = 5 Then fn = Mid(a, 1, 2) & "," & Mid(a, 3, 3)
                If a.Length = 6 Then fn = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 3)
                If a.Length = 7 Then fn = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 3)
                If a.Length = 8 Then fn = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 3)
                If a.Length = 9 Then fn = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 3)
                If a.Length = 10 Then fn = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 3)
                If a.Length = 11 Then fn = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 2) & "," & Mid(a, 9, 3)
                If a.Length = 12 Then fn = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 2) & "," & Mid(a, 10, 3)
            Else
                fn = a
            End If
        End If
        Return fn
    End Function

    ''' <summary>
    ''' Uses only element 0 of each premium array. For example, base 1000 and DAB 50 with plan 822
    ''' give Math.Round(1050 * 1.14) = 1197, and with another plan give Math.Round(1069.03) = 1069.
    ''' Math.Round rounds halves to even by default.
    ''' </summary>
    Private Function aYearlyPre(ByVal planCode As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal Age As Integer, ByVal SA As Integer) As Integer
        Dim fn As Integer = 0
        Dim p(), dab() As Double
        Dim base, add_DAB As Integer
        p = Pre_Cal(planCode, Age, Term, PPT, SA)
        dab = calDAB(planCode, Age, Term, PPT, SA)
        base = p(0)
        add_DAB = dab(0)
        If planCode = 822 Or planCode = 823 Then
            fn = Math.Round((base + add_DAB) * 1.14)
        Else
            fn = Math.Round((base + add_DAB) * 1.018125)
        End If
        Return fn
    End Function

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Hides the panel by moving it off-screen rather than changing Visible, so it reappears
        ' when its Location is set back.
        pnlReadyReck.Location = New Point(-1000, 218)
        DGReck.Rows.Clear()
    End Sub

    Private Sub cmbSADIFF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSADIFF.SelectedIndexChanged
        SAREADY()
    End Sub


    ''' <summary>
    ''' v1 and v2 are fields shared with the rest of the class and hold the clicked row and column.
    ''' </summary>
    Private Sub DGReck_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGReck.CellClick
        v1 = DGReck.CurrentCell.RowIndex
        v2 = DGReck.CurrentCell.ColumnIndex
        ' Columns 0 to 2 hold row data rather than premiums; column 0 is the term and column 1 is
        ' the PPT.
        If v2 < 3 Then Exit Sub
        ' Blank or "0" cells have no premium, so nothing is computed for them.
        If DGReck.Item(v2, v1).Value = "" Or DGReck.Item(v2, v1).Value = "0" Then Exit Sub
        Dim base, AD, HLY, AD_HLY, QLY, AD_QLY, ECS, AD_ECS, SGL, SBLIC As Integer
        Dim SA_Full, AD_DB, SBLIC_Full As Double()
        Dim DABText As String
        Dim Base_Plan, Age As Integer
        ' The column header carries the sum assured with thousands commas, which are removed
        ' before it is passed on.
        Dim baseSA As String = Replace(DGReck.Columns(v2).HeaderText, ",", "")
        Dim vterm1 As String = Replace(DGReck.Item(0, v1).Value, ",", "")
        Dim vppt1 As String = Replace(DGReck.Item(1, v1).Value, ",", "")
        Base_Plan = Val(txtPlan.Text)
        Age = Val(txtAge.Text)
        SA_Full = Pre_Cal(Base_Plan, Age, vterm1, vppt1, baseSA)
        AD_DB = calDAB(Base_Plan, Age, vterm1, vppt1, baseSA)
        SBLIC_Full = calMt(Base_Plan, Age, vterm1, vppt1, baseSA, 40, "NO", 0, "No", 0, "No")

        ' Array slots 0, 1, 2 and 4 hold yearly, half-yearly, quarterly and ECS amounts. Slot 3 is
        ' not read, and only Pre_Cal supplies slot 5 for single premium.
        base = SA_Full(0)
        AD = AD_DB(0)
        HLY = SA_Full(1)
        AD_HLY = AD_DB(1)
        QLY = SA_Full(2)
        AD_QLY = AD_DB(2)
        ECS = SA_Full(4)
        AD_ECS = AD_DB(4)
        SGL = SA_Full(5)
        ' SBLIC is fixed at 0, so the single premium is SGL times the factor alone.
        SBLIC = 0

        Dim guar As Integer
        Dim aYLY, aHLY, aQLY, aECS, aSIN As Integer
        ' Plans 822 and 823 use the 1.14 factor and every other plan uses 1.018125, the same split
        ' as aYearlyPre. The maturity figure from calMt slot 7 is taken the same way in both
        ' branches.
        If Base_Plan = 822 Or Base_Plan = 823 Then
            aYLY = Math.Round((base + AD) * 1.14)
            aHLY = Math.Round((HLY + AD_HLY) * 1.14)
            aQLY = Math.Round((QLY + AD_QLY) * 1.14)
            aECS = Math.Round((ECS + AD_ECS) * 1.14)
            aSIN = Math.Round((SGL + SBLIC) * 1.14)
            guar = SBLIC_Full(7)

        Else
            aYLY = Math.Round((base + AD) * 1.018125)
            aHLY = Math.Round((HLY + AD_HLY) * 1.018125)
            aQLY = Math.Round((QLY + AD_QLY) * 1.018125)
            aECS = Math.Round((ECS + AD_ECS) * 1.018125)
            aSIN = Math.Round((SGL + SBLIC) * 1.018125)
            guar = SBLIC_Full(7)

        End If
        ' The Integer totals pass through IC, so the popup shows comma-grouped figures.
        DABText = "                       PREMIUM CHART      " & vbNewLine & "                                " & vbNewLine & "Plan                                  :         " & Base_Plan & vbNewLine & _
            "Term                                :         " & vterm1 & vbNewLine & _
            "PPT                                  :         " & vppt1 & vbNewLine & _
            "Yearly Premium             :         " & IC(aYLY) & vbNewLine & _
             "Half-Yearly Premium    :         " & IC(aHLY) & vbNewLine & _
             "Quarterly Premium       :         " & IC(aQLY) & vbNewLine & _
             "ECS/SSS Premium         :         " & IC(aECS) & vbNewLine & _
              "Single Premium             :         " & IC(aSIN) & vbNewLine & _
               "Maturity Amount          :         " & IC(guar) & "                      "
        MsgBox(DABText, vbInformation, m.strCompany)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' Term, sum assured and premium must all be filled before the back-date form opens.
        If CbTerm.Text = "" Then Exit Sub
        If txtSA.Text = "" Then Exit Sub
        If txtPrm.Text = "" Then Exit Sub
        ' Only the listed plan codes open BackDateOld. It receives the plan and mode combo text
        ' and the premium text.
        If (txtPlan.Text = "914" Or txtPlan.Text = "916" Or txtPlan.Text = "917" Or txtPlan.Text = "818" Or txtPlan.Text = "920" Or txtPlan.Text = "921" Or
            txtPlan.Text = "827" Or txtPlan.Text = "830" Or txtPlan.Text = "932" Or txtPlan.Text = "933" Or txtPlan.Text = "938" Or txtPlan.Text = "943" Or txtPlan.Text = "944") Then
            BackDateOld.ComboPlan.Text = CbPlan.Text
            BackDateOld.Combomode.Text = CbMode.Text
            BackDateOld.txtPremium.Text = txtPrm.Text
            BackDateOld.Show()
        End If
    End Sub


    ''' <summary>
    ''' Uses the first three characters of CbPlan as the plan code. Controls.Find searches child
    ''' containers, and indexing (0) throws if the form has no control with that name.
    ''' </summary>
    Friend Shared Sub CallTR_CR(ByVal F As Form)
        Dim CbPlan As ComboBox = F.Controls.Find("CbPlan", True)(0)
        Dim txtPlan As String = Mid(CbPlan.Text, 1, 3)
        If txtPlan = "914" Or txtPlan = "915" Or txtPlan = "920" Or txtPlan = "921" Or (txtPlan = "830") Or (txtPlan = "933") Or (txtPlan = "936") Or (txtPlan = "938") Or (txtPlan = "841") Or (txtPlan = "945") Or txtPlan = "947" Or txtPlan = "948" Then
            TR_CR_SHOW(F)
        Else
            TR_CR_NOT_SHOW(F)
        End If

    End Sub


    ''' <summary>
    ''' Both boxes are unchecked before being enabled. On this form, unchecking a box that was
    ''' checked raises its CheckedChanged handler, which zeroes that rider's totals.
    ''' </summary>
    Private Shared Sub TR_CR_SHOW(ByVal F As Form)
        Dim CheckTRSA As CheckBox = F.Controls.Find("CheckTRSA", True)(0), CheckCirSA As CheckBox = F.Controls.Find("CheckCirSA", True)(0)
        CheckTRSA.Checked = False
        CheckTRSA.Enabled = True
        CheckCirSA.Checked = False
        CheckCirSA.Enabled = True
    End Sub
    ''' <summary>
    ''' Leaves both riders cleared and locked, so a plan outside the list carries no term or CIR
    ''' rider amounts.
    ''' </summary>
    Friend Shared Sub TR_CR_NOT_SHOW(ByVal F As Form)
        Dim CheckTRSA As CheckBox = F.Controls.Find("CheckTRSA", True)(0), CheckCirSA As CheckBox = F.Controls.Find("CheckCirSA", True)(0)
        CheckTRSA.Checked = False
        CheckTRSA.Enabled = False
        CheckCirSA.Checked = False
        CheckCirSA.Enabled = False
    End Sub


    Private Sub CheckCirSA_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCirSA.CheckedChanged
        ' Unchecking zeroes all six CIR boxes and then recalculates tax before the total, because
        ' duTotal runs after ServiceTax.
        If Not CheckCirSA.Checked Then
            txtSaCIR.Text = "0"
            txtYlyCIR.Text = "0"
            txtHlyCIR.Text = "0"
            txtQlyCIR.Text = "0"
            txtEcsCIR.Text = "0"
            txtSglCIR.Text = "0"
            ServiceTax()
            duTotal()
            Exit Sub
        End If
        ' CIRPremium slots 0 to 4 map to sum assured, yearly, half-yearly, quarterly and ECS.
        ' txtSglCIR is not assigned on this path.
        Dim arrCIR() As Double = CIRPremium(Val(txtPlan.Text), Val(CbTerm.Text), Val(CbPPT.Text), Val(txtAge.Text), Val(txtSA.Text))
        txtSaCIR.Text = arrCIR(0)
        txtYlyCIR.Text = arrCIR(1)
        txtHlyCIR.Text = arrCIR(2)
        txtQlyCIR.Text = arrCIR(3)
        txtEcsCIR.Text = arrCIR(4)
        ServiceTax()
        duTotal()

    End Sub
    Private Sub CheckTRSA_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTRSA.CheckedChanged
        ' Mirrors the CIR handler: it zeroes six boxes when unchecked and fills five from
        ' TermRiderPremium slots 0 to 4 when checked.
        If Not CheckTRSA.Checked = True Then
            txtSaTR.Text = "0"
            txtYlyTR.Text = "0"
            txtHlyTR.Text = "0"
            txtQlyTR.Text = "0"
            txtEcsTR.Text = "0"
            txtSglTR.Text = "0"
            ServiceTax()
            duTotal()
            Exit Sub
        End If
        Dim arrTR() As Double = TermRiderPremium(Val(txtPlan.Text), Val(CbTerm.Text), Val(CbPPT.Text), Val(txtAge.Text), Val(txtSA.Text))
        txtSaTR.Text = arrTR(0)
        txtYlyTR.Text = arrTR(1)
        txtHlyTR.Text = arrTR(2)
        txtQlyTR.Text = arrTR(3)
        txtEcsTR.Text = arrTR(4)
        ServiceTax()
        duTotal()

    End Sub


    Private Sub CheckADSA_CheckedChanged(sender As Object, e As EventArgs) Handles CheckADSA.CheckedChanged
        ' The two X values are reset on every toggle, before either branch runs.
        X.AD_DB_845 = 0.0
        X.AD_DB_SA_845 = 0
        If CheckADSA.Checked Then
            ' Checking AD unchecks CheckAccSA, so the two are not left checked together.
            ' AD_DABamount then runs, followed by the ServiceTax and duTotal recalculation.
            CheckAccSA.Checked = False
            AD_DABamount()
            ServiceTax()
            duTotal()

        Else

            txtSaAD.Text = "0"
            txtYlyAD.Text = "0"
            txtHlyAD.Text = "0"
            txtQlyAD.Text = "0"
            txtEcsAD.Text = "0"
            txtSglAD.Text = "0"
            ServiceTax()
            duTotal()
        End If
    End Sub

End Class
