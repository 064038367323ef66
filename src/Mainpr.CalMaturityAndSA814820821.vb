' Works out the maturity value, sum assured and instalment premium for plans 814, 820 and 821,
' reading inputs from the main form's text boxes and writing results back to them. One routine
' turns a sum assured into a maturity amount using the bonus and FAB rates. The other two step the
' sum assured in 5000s, until either the instalment reaches the entered premium or the maturity
' reaches the entered amount. Both searches use the rate per thousand from TPratesNew and the same
' rebate bands and mode loadings.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub CalMaturity814820821()
        If txtSA.Text = "" Then MsgBox("SA Blank") : txtSA.Focus() : Exit Sub
        ' A blank bonus rate is filled in before the formula reads it, so Val never sees an empty
        ' bonus box here.
        If txtBonusRate.Text = "" Then CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        If txtPlanCode.Text = "814" Then
            ' With FAB unticked the rate is forced to zero, so any FAB rate already typed is
            ' ignored in the maturity.
            If CBIncludeFAB.CheckState <> Windows.Forms.CheckState.Checked Then
                txtFABrate.Text = 0
            Else
                If txtFABrate.Text = "" Then CalculateFABrate()
            End If
            If CBIncludeFAB.Checked = False Then txtFABrate.Text = "0"
            ' Worked example: SA 100000, bonus 40, term 20 and FAB 0 give 100000 +
            ' 40*100000*20/1000 = 180000.
            txtMatAmt.Text = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000 + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000
        End If
        If txtPlanCode.Text = "820" Or txtPlanCode.Text = "821" Then
            If CBIncludeFAB.CheckState <> Windows.Forms.CheckState.Checked Then
                txtFABrate.Text = 0
            Else
                If txtFABrate.Text = "" Then calculateFABrateMoneyBack()
            End If
            If CBIncludeFAB.Checked = False Then txtFABrate.Text = "0"
            txtMatAmt.Text = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000 + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000
            ' Plans 820 and 821 deduct three fifths of SA, so the example above gives 180000 -
            ' 60000 = 120000.
            txtMatAmt.Text = Val(txtMatAmt.Text) - 3.0 / 5 * Val(txtSA.Text)
        End If
    End Sub
    ''' <summary>
    ''' Finds the smallest sum assured, in steps of 5000, whose instalment is at least the premium
    ''' typed in, then shows that sum and its exact instalment.
    ''' </summary>
    Private Sub CalSAfromPRM814820821()
        Dim TotalPrm As Double = 0, SAByTotalPrm As Double = 0
        Dim x As Boolean = False, y As Boolean = False
        Dim SA As Double
        Dim PlanCode As String = txtPlanCode.Text
        Dim PolTerm As Integer = CInt(ComboPolTerm.Text), PPT As Integer = CInt(ComboPPT.Text)
        Dim mode As String = Mid(ComboMode.Text, 1, 1), i As Integer = 0, d As Integer = 0
        Dim PrmRate As Double = 0, Prm As Double = 0
        Dim nbd As Double
        Prm = Val(txtPrm.Text)
        nbd = CInt(Math.Round(Val(txtNBD.Text)))
        TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, PolTerm, PPT, nbd)
        Dim AvgTerm As Integer
        Dim PrmMult As Integer
        AvgTerm = 0
        PrmMult = 0
        TotalPrm = TPrate
        ' The sum assured the premium would buy at the plain table rate, before the rebate and
        ' mode loading are applied.
        SAByTotalPrm = Prm / TotalPrm * 1000
        ' The value is rounded down to a multiple of 5000 and then lowered one step, so the first
        ' pass of the loop tests the rounded-down value itself.
        SA = SAByTotalPrm - SAByTotalPrm Mod 5000
        SA = SA - 5000
        Do Until AvgTerm >= Prm
            SA = SA + 5000
            d = 0
            ' Rebate per thousand by sum-assured band: 0 up to 195000, 2 from 200000 to 495000,
            ' and 3 from 500000. Sums are multiples of 5000, so every sum falls in one of these
            ' bands.
            If SA <= 1.95 * 100000! Then d = 0
            If SA >= 2 * 100000! And SA <= 4.95 * 100000! Then d = 2
            If SA >= 5 * 100000! Then d = 3
            ' Worked example: rate 50, yearly premium 10000 and SA 200000 give round((50-1-2)*200)
            ' = 9400, which is short. The loop stops at 215000, where 47*215 = 10105.
            If (mode) = "Y" Then AvgTerm = Math.Round(((TotalPrm - TotalPrm * 2.0 / 100 - d) * SA / 1000) / 1)
            If (mode) = "H" Then AvgTerm = Math.Round(((TotalPrm - TotalPrm * 1.0 / 100 - d) * SA / 1000) / 2)
            If (mode) = "Q" Then AvgTerm = Math.Round(((TotalPrm - TotalPrm * 0.0 / 100 - d) * SA / 1000) / 4)
            ' Monthly adds 5% to the rate before dividing by 12; the E mode divides by 12 with no
            ' loading.
            If (mode) = "M" Then AvgTerm = Math.Round(((TotalPrm - TotalPrm * -5.0 / 100 - d) * SA / 1000) / 12)
            If (mode) = "E" Then AvgTerm = Math.Round(((TotalPrm - TotalPrm * 0.0 / 100 - d) * SA / 1000) / 12)
            ' For single premium the band value is taken as a percentage of the rate rather than
            ' as a flat amount per thousand.
            If (mode) = "S" Then AvgTerm = Math.Round(((TotalPrm - TotalPrm * d / 100) * SA / 1000))
        Loop
        txtSA.Text = SA
        txtPrm.Text = AvgTerm
    End Sub
    ''' <summary>
    ''' Finds the smallest sum assured above 100000, in steps of 5000, whose maturity value reaches
    ''' the amount typed in, and shows that sum with its instalment.
    ''' </summary>
    Private Sub CalSAfromMatVal814820821()
        Dim i As Double = 0, k As Double = 0
        Dim fab As Double = 0, NetFab As Double = 0, PolBonusRate As Double = 0
        Dim fabMoneyBack As Double = 0
        Dim mode As String
        Dim Prm As Double = 0, MatVal As Double
        Dim AvgTerm As Double = 0
        ' PlanCode is numeric, and CStr turns a whole value such as 820 back into "820" for the
        ' plan checks.
        Dim PolTerm As Double, PPT As Double, PlanCode As Double
        PolTerm = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        PlanCode = Val(txtPlanCode.Text)
        mode = Mid(ComboMode.Text, 1, 1)
        MatVal = Val(txtMatAmt.Text)
        Dim SA As Double = 0
        Dim nbd As Double
        nbd = CInt(Math.Round(Val(txtNBD.Text)))
        If txtMatAmt.Text <> "" Then
            TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, PolTerm, PPT, nbd)
            Dim TPrate1 As Double
            TPrate1 = TPrate
            ' Adding 5000 before the first test means 105000 is the lowest sum that can be
            ' returned.
            SA = 100000.0#
            Do Until Prm >= MatVal
                SA += 5000
                fab = Val(txtFABrate.Text)
                PolBonusRate = Val(txtBonusRate.Text)
                ' With no FAB rate typed, each sum assured tried takes its own band's FAB,
                ' and the one found is shown after the search.
                If CStr(PlanCode) = "820" Or CStr(PlanCode) = "821" Then
                    fabMoneyBack = m.FabMoneyBack(SA, PolTerm)
                    If txtFABrate.Text = "" Then fab = fabMoneyBack
                Else
                    fabMoneyBack = m.Fab2007(SA, PolTerm)
                    If txtFABrate.Text = "" Then fab = fabMoneyBack
                End If
                ' Once Bonus2013 has filled txtBonusRate, later passes no longer enter this branch
                ' and reuse the stored rate.
                If txtBonusRate.Text = "0" Or txtBonusRate.Text = "" Then
                    m.Bonus2013(PolTerm, PlanCode)
                    txtDBR.Text = m.BonusRate
                    PolBonusRate = m.BonusRate
                    txtBonusRate.Text = txtDBR.Text
                End If
                k = 0
                If SA <= 1.95 * 100000 Then k = 0
                If SA >= 2.0# * 100000 And SA <= 4.95 * 100000 Then k = 2
                If SA >= 5 * 100000 Then k = 3
                ' Prm here holds the maturity value, using the same formula as
                ' CalMaturity814820821, and it is the value that stops the loop.
                If CStr(PlanCode) = "820" Or CStr(PlanCode) = "821" Then
                    Prm = Math.Round((PolBonusRate * SA * PolTerm / 1000 + fab * SA / 1000 + SA) - 3.0 / 5 * SA)
                Else
                    Prm = Math.Round((PolBonusRate * SA * PolTerm / 1000 + fab * SA / 1000 + SA))
                End If
                ' The instalment is worked out only for display, using the same loading and rebate
                ' rules as the premium search.
                If mode = "Y" Then AvgTerm = Math.Round(((TPrate1 - TPrate1 * 2.0 / 100 - k) * SA / 1000) / 1)
                If mode = "H" Then AvgTerm = Math.Round(((TPrate1 - TPrate1 * 1.0 / 100 - k) * SA / 1000) / 2)
                If mode = "Q" Then AvgTerm = Math.Round(((TPrate1 - TPrate1 * 0.0 / 100 - k) * SA / 1000) / 4)
                If mode = "M" Then AvgTerm = Math.Round(((TPrate1 - TPrate1 * -5.0 / 100 - k) * SA / 1000) / 12)
                If mode = "E" Then AvgTerm = Math.Round(((TPrate1 - TPrate1 * 0.0 / 100 - k) * SA / 1000) / 12)
                If mode = "S" Then AvgTerm = Math.Round(((TPrate1 - TPrate1 * k / 100) * SA / 1000))
            Loop
            ' The FAB rate shown is the one from the band of the final sum assured.
            If txtFABrate.Text = "" Then txtFABrate.Text = fab
            txtSA.Text = SA
            txtPrm.Text = AvgTerm
        Else
            MsgBox("Pl. Enter Maturity Amount", MsgBoxStyle.Information, m.strCompany)
            txtMatAmt.Focus() : Exit Sub
        End If
    End Sub
End Class
