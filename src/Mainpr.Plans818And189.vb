Imports CFun = Perfect_Agent_Plus.TPrates.TPRateTables
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Math
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the 818 steps in the order the selected input needs. From sum assured it finds the
    ''' premium and then the maturity value. From premium it searches for the sum assured and then
    ''' finds the maturity value. From maturity value it searches for the sum assured, then
    ''' recomputes premium and maturity from it. The grid is filled even when no radio button is
    ''' checked.
    ''' </summary>
    Private Sub CalAllValues818()
        If RadioSA.Checked = True Then
            Calprm818()
            CalMaturity818()
        End If
        If RadioPrm.Checked = True Then
            CalSAfromPRM818()
            CalMaturity818()
        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal818()
            Calprm818()
            CalMaturity818()
        End If
        FillGrid818()
    End Sub
    ''' <summary>
    ''' When the premium is the input, a premium below 100000 shows a message and returns before the
    ''' grid is touched.
    ''' </summary>
    Private Sub CalAllValues189()
        If RadioPrm.Checked = True Then
            If Val(txtPrm.Text) < 100000 Then
                MsgBox("Please enter Minimum Premium Rs. 100000", MsgBoxStyle.Critical, u.strCompany)
                Exit Sub
            End If
        End If
        FillGrid189()
    End Sub
    Private Sub Calprm818()

        Dim myPrm, Mode As String
        Dim PolTerm, PPT As Integer
        Dim TotSI As Double = 0
        Dim SA As Double
        Dim BSA As Double
        Dim NBD As Integer
        Dim Prate As Double
        Dim AgeMore50 As Boolean
        Dim BonusRate1 As Double = 0

        AgeMore50 = False


        myPrm = txtPlanCode.Text
        PolTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        ' Only the first character of the mode text is used. A letter other than Y, H, Q, M, E or
        ' S leaves the premium at zero.
        Mode = Mid(ComboMode.Text, 1, 1)
        ' The minimum sum assured is 150000 for mode S and 100000 for every other mode. A smaller
        ' entry is replaced in the textbox itself.
        If Mode = "S" Then
            If Val(txtSA.Text) < 150000 Then
                txtSA.Text = "150000"
            End If
        Else
            If Val(txtSA.Text) < 100000 Then
                txtSA.Text = "100000"
            End If
        End If

        SA = Val(txtSA.Text)

        NBD = Val(txtNBD.Text)

        '*******Calculation of Premium
        If AgeMore50 = False Then
            ' The tabular rate is kept in the shared TPrate and copied to Prate. The premium
            ' formulas treat it as a rate per 1000 of sum assured.
            TPrate = CFun.TPratesNew(myPrm, PolTerm, PPT, NBD)
            TotSI = 0
            Prate = TPrate
            BSA = SA
            BonusRate1 = 0
            ' The rebate taken off the rate per 1000 is 0 up to 295000, and 5 (mode S) or 2 (other
            ' modes) from 300000. A sum between those bounds keeps the initial 0.
            If Mode = "S" Then
                If BSA <= 295000 Then BonusRate1 = 0
                If BSA >= 300000 Then BonusRate1 = 5
            Else
                If BSA <= 295000 Then BonusRate1 = 0
                If BSA >= 300000 Then BonusRate1 = 2
            End If

            ' Yearly takes 2% off the rate and half-yearly 1%. Monthly adds 5%, and the result is
            ' divided by the instalments per year. Example: rate 50, sum assured 300000, mode Y
            ' gives (50 - 1 - 2) * 300 = 14100.
            If Mode = "Y" Then TotSI = Round(((Prate) - ((Prate * 2) / 100) - BonusRate1) * BSA / 1000 / 1)
            If Mode = "H" Then TotSI = Round(((Prate) - ((Prate * 1) / 100) - BonusRate1) * BSA / 1000 / 2)
            If Mode = "Q" Then TotSI = Round(((Prate) - ((Prate * 0) / 100) - BonusRate1) * BSA / 1000 / 4)
            If Mode = "M" Then TotSI = Round(((Prate) - ((Prate * -5) / 100) - BonusRate1) * BSA / 1000 / 12)
            If Mode = "E" Then TotSI = Round(((Prate) - ((Prate * 0) / 100) - BonusRate1) * BSA / 1000 / 12)
            If Mode = "S" Then TotSI = Round(((Prate) - ((Prate * 0) / 100) - BonusRate1) * BSA / 1000 / 1)

            txtPrm.Text = TotSI

        End If
        Do While AgeMore50 = True
            AgeMore50 = False

            MsgBox("Jt. Life Plan cannot be allowed for age more than 50.", MsgBoxStyle.Information, m.strCompany)
        Loop

    End Sub
    Private Sub CalMaturity818()
        Dim FabAmount As Double
        Dim Mat As Double
        ' Stops with a message when the sum assured is blank, so no maturity value is written.
        If txtSA.Text = "" Then
            MsgBox("SA Blank")
            txtSA.Focus()
            Exit Sub
        End If

        ' A bonus rate is filled in only when the box is blank, so a typed rate is kept.
        If txtBonusRate.Text = "" Then
            CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        End If

        If txtPlanCode.Text = "818" Then
            CBIncludeFAB.Checked = True
            If CBIncludeFAB.CheckState <> CheckState.Checked Then
                txtFABrate.Text = 0
            Else

                If txtFABrate.Text = "" Then
                    CalculateFABrate()
                End If
            End If
            If CBIncludeFAB.Checked = False Then
                txtFABrate.Text = "0"
            End If
            ' The first 5 years accrue at 50 per 1000 and the remaining term years at the bonus
            ' rate per 1000. The FAB rate per 1000 and the sum assured are then added. Example:
            ' sum assured 100000, term 21, bonus 40, FAB 0 gives 25000 + 64000 + 100000 = 189000.
            FabAmount = (50 * Val(txtSA.Text) / 1000 * (5)) + (Val(txtBonusRate.Text) * Val(txtSA.Text) / 1000 * (Val(ComboPolTerm.Text) - 5))
            Mat = Val(txtSA.Text) + (Val(txtFABrate.Text) * Val(txtSA.Text) / 1000) + FabAmount
            txtMatAmt.Text = Math.Round(Mat)

        End If

    End Sub

    Private Sub CalSAfromPRM818()

        Dim myPrm, Mode As String
        Dim PolTerm, PPT As Integer
        Dim TotPrm As Integer = 0
        Dim SA As Double
        Dim k, NBD As Integer
        Dim Prate, PrmNB123 As Double
        Dim FrstYrPrm As Double = 0


        myPrm = txtPlanCode.Text
        PolTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        Mode = Mid(ComboMode.Text, 1, 1)
        k = 0
        PrmNB123 = Val(txtPrm.Text)

        NBD = Val(txtNBD.Text)
        TPrate = CFun.TPratesNew(myPrm, PolTerm, PPT, NBD)
        k = 0

        Prate = TPrate
        ' The starting guess divides the premium by the yearly rate without mode loading or
        ' rebate. It is rounded down to a multiple of 5000. The 5000 taken off is added back on
        ' the loop's first pass.
        FrstYrPrm = PrmNB123 / Prate * 1000
        SA = FrstYrPrm - FrstYrPrm Mod 5000

        SA -= 5000
        ' Tries sums assured in steps of 5000 and stops at the first one whose premium reaches the
        ' entered premium. The premium written back can therefore exceed the one typed. Example:
        ' premium 5000, rate 50, mode Y. 100000 gives 4900, so 105000 is tried and gives 5145. A
        ' premium of zero or less exits after one pass.
        Do
            SA += 5000

            If Mode = "S" Then
                If Val(SA) < 150000 Then SA = 150000
            Else
                If Val(SA) < 100000 Then SA = 100000
            End If

            k = 0
            If Mode = "S" Then
                If SA <= 295000 Then k = 0
                If SA >= 300000 Then k = 5
            Else
                If SA <= 295000 Then k = 0
                If SA >= 300000 Then k = 2
            End If

            If Mode = "Y" Then TotPrm = Round(((Prate) - ((Prate * 2) / 100) - k) * SA / 1000 / 1)
            If Mode = "H" Then TotPrm = Round(((Prate) - ((Prate * 1) / 100) - k) * SA / 1000 / 2)
            If Mode = "Q" Then TotPrm = Round(((Prate) - ((Prate * 0) / 100) - k) * SA / 1000 / 4)
            If Mode = "M" Then TotPrm = Round(((Prate) - ((Prate * -5) / 100) - k) * SA / 1000 / 12)
            If Mode = "E" Then TotPrm = Round(((Prate) - ((Prate * 0) / 100) - k) * SA / 1000 / 12)
            If Mode = "S" Then TotPrm = Round(((Prate) - ((Prate * 0) / 100) - k) * SA / 1000 / 1)
        Loop While TotPrm < PrmNB123

        txtSA.Text = SA
        txtPrm.Text = TotPrm

    End Sub

    Private Sub CalSAfromMatVal818()
        Dim Mat As Double
        Dim PolTerm, PPT, PlanCode As Double
        Dim Mode As String

        Dim FabRate, BonusRate1 As Double
        Dim SA As Double
        Dim NBD As Integer
        Dim Prate, TP, FAB As Double
        Dim TotSI As Double = 0
        Dim FabAmount As Double
        Dim k As Double = 0
        PolTerm = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        PlanCode = Val(txtPlanCode.Text)
        Mode = Mid(ComboMode.Text, 1, 1)
        Mat = Val(txtMatAmt.Text)

        TP = 0
        NBD = Val(txtNBD.Text)

        ' A blank maturity amount only shows a message. A typed 0 passes this check.
        If txtMatAmt.Text <> "" Then

            TPrate = CFun.TPratesNew(PlanCode, PolTerm, PPT, NBD)

            Prate = TPrate
            SA = 100000
            ' Because the step comes before the check, the smallest sum tried is 105000 (150000
            ' for mode S). If the target is not above 0 the loop never runs, and 100000 is written
            ' with a premium of 0.
            Do While TP < Mat
                SA += 5000
                If Mode = "S" Then
                    If Val(SA) < 150000 Then SA = 150000
                Else
                    If Val(SA) < 100000 Then SA = 100000
                End If

                FabRate = Val(txtFABrate.Text)
                BonusRate1 = Val(txtBonusRate.Text)
                ' With no FAB rate typed, each sum assured tried takes its own band's FAB,
                ' and the one found is shown after the search.
                If CStr(PlanCode) = "820" Or CStr(PlanCode) = "821" Then
                    FAB = m.FabMoneyBack(SA, PolTerm)
                    If txtFABrate.Text = "" Then FabRate = FAB
                Else
                    FAB = m.Fab2007(SA, PolTerm)
                    If txtFABrate.Text = "" Then FabRate = FAB
                End If
                ' The bonus rate is looked up only while the box is blank or 0. It is written back
                ' on the first pass, so later passes reuse it.
                If txtBonusRate.Text = "0" Or txtBonusRate.Text = "" Then
                    m.Bonus2013(PolTerm, PlanCode)
                    txtDBR.Text = m.BonusRate
                    BonusRate1 = m.BonusRate
                    txtBonusRate.Text = txtDBR.Text

                End If


                k = 0
                If Mode = "S" Then
                    If SA <= 295000 Then k = 0
                    If SA >= 300000 Then k = 5
                Else
                    If SA <= 295000 Then k = 0
                    If SA >= 300000 Then k = 2
                End If

                ' Plans 820 and 821 count bonus over the whole term, add FAB and the sum assured,
                ' then subtract 0.6 of the sum assured. The other plans use the same maturity
                ' formula as CalMaturity818.
                If CStr(PlanCode) = "820" Or CStr(PlanCode) = "821" Then
                    TP = (Round(((BonusRate1 * SA * PolTerm) / 1000 + (FabRate * SA / 1000) + SA) - 0.6 * SA))
                Else
                    FabAmount = (50 * Val(SA) / 1000 * (5)) + (Val(BonusRate1) * Val(SA) / 1000 * (Val(PolTerm) - 5))
                    TP = (Round(((FabRate * SA) / 1000 + SA + FabAmount)))
                End If


                ' The premium is recomputed on each pass, so the value left is the premium for the
                ' sum assured that first met the target.
                If Mode = "Y" Then TotSI = Round(((Prate) - ((Prate * 2) / 100) - k) * SA / 1000 / 1)
                If Mode = "H" Then TotSI = Round(((Prate) - ((Prate * 1) / 100) - k) * SA / 1000 / 2)
                If Mode = "Q" Then TotSI = Round(((Prate) - ((Prate * 0) / 100) - k) * SA / 1000 / 4)
                If Mode = "M" Then TotSI = Round(((Prate) - ((Prate * -5) / 100) - k) * SA / 1000 / 12)
                If Mode = "E" Then TotSI = Round(((Prate) - ((Prate * 0) / 100) - k) * SA / 1000 / 12)
                If Mode = "S" Then TotSI = Round(((Prate) - ((Prate * 0) / 100) - k) * SA / 1000 / 1)
            Loop

            If txtFABrate.Text = "" Then txtFABrate.Text = FabRate
            txtSA.Text = SA
            txtPrm.Text = TotSI
        Else
            MsgBox("Pl. Enter Maturity Amount", MsgBoxStyle.Information, m.strCompany)
            txtMatAmt.Focus()
        End If


    End Sub
    Private Sub FillGrid189()

        ' Service tax is a fixed 3.09% of the premium, and the rate is also shown in its own box.
        ' Example: premium 100000 gives tax 3090.
        D1.Item(1, 4).Value = "Service Tax"
        D1.Item(8, 4).Value = Val(txtPrm.Text) * 3.09 / (100)

        txtSerTax.Text = "3.09"

        ' Row 0 clears columns 3 to 7 and puts the premium in column 8. Row 5 holds premium plus
        ' tax, 103090 in the example above.
        D1.Item(3, 0).Value = 0
        D1.Item(4, 0).Value = 0
        D1.Item(5, 0).Value = 0
        D1.Item(6, 0).Value = 0
        D1.Item(7, 0).Value = 0
        D1.Item(8, 0).Value = Val(txtPrm.Text)

        D1.Item(3, 5).Value = 0
        D1.Item(4, 5).Value = 0
        D1.Item(5, 5).Value = 0
        D1.Item(6, 5).Value = 0
        D1.Item(7, 5).Value = 0
        D1.Item(8, 5).Value = Val(txtPrm.Text) + Val(txtPrm.Text) * 3.09 / (100)

    End Sub
End Class
