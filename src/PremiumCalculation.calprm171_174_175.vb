' Works out premiums for three plans on the premium form. Each routine reads the sum assured,
' terms, mode and dates from the form's controls and writes the basic and total modal premiums
' back into them. Two of the routines find entry age through CalAge and the shared diffyyyy/diffmm
' fields, and add a year when six or more months have passed. The rate is read from the shared
' TPrate field, which is set inline, after FindTabularPrm, or from a database query. Rider inputs
' are checked and clamped, and riders the plan does not take are unchecked and cleared.
Option Explicit On

Imports System.Windows.Forms
Imports System.Data.OleDb

Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    'Call in class level IT has limitation over POLICY_PREMIUM FORM

    Private Sub CalPrm171()
        '---------------------------------
        '*** JETERM AND JEPWB  GROUP ****
        '---------------------------------
        Dim chk2 As Boolean = False
        Dim chk3 As Boolean = False

        Dim chk4, chk5 As Boolean

        chk4 = False
        chk5 = False

        cbAB.Checked = False
        cbCIR.Checked = False
        cbPWB.Checked = False

        ' The sum assured has a floor of 25000 and is then cut down to a multiple of 5000, so
        ' 37000 becomes 35000.
        If Val(PMSumAssured.Text) < 25000 Then PMSumAssured.Text = "25000"
        If Val(PMSumAssured.Text) Mod 5000 <> 0 Then PMSumAssured.Text = Val(PMSumAssured.Text) - (Val(PMSumAssured.Text) Mod 5000)

        Dim PL As Integer = Val(pmpolicyterm.Text)
        Dim Premterm As Integer = "01"

        Dim Qsum As Double = Val(PMSumAssured.Text)
        pmMODE.Text = "Single"

        CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
        ' Age goes up by one once six or more months have passed since the last birthday: diffyyyy
        ' 34 and diffmm 7 give 35.
        If diffmm >= 6 Then
            Age = diffyyyy + 1
        Else
            Age = diffyyyy
        End If
        EntryAge.Text = Age

        Dim ModalPrem As Double = 0
        ' Only terms 5 and 10 are accepted. Term 5 sets rate 995 here. Term 10 sets chk3, so the
        ' first loop pass skips the calculation and the inner loop sets rate 976 and repeats it.
        ' Any other term sets chk5, and the first pass falls straight through to Exit Sub.
        If PL <> 5 Then
            chk3 = (PL = 10)
            If chk3 = False Then
                MsgBox("Polterm Wrong", MsgBoxStyle.Information, u.strCompany)
                chk5 = True
            End If
        Else
            TPrate = 995
        End If

        ' Every run leaves through Exit Sub in the inner loop; the outer loop repeats only once,
        ' for term 10, when chk2 is set.
        Do
            If chk2 = True Or chk3 = False Then
                If chk2 = True Or chk5 = False Then
                    chk2 = False
                    Dim factor As Double = 0
                    Dim AnnualPrem As Double

                    AnnualPrem = TPrate * Qsum / 1000

                    Dim q As Double = 0

                    ' Large-premium rebate: 1% of the annual premium above 50000, and 1.5% above
                    ' 100000 plus 500 for the first band. Rate 995 on 100000 gives 99500 and q
                    ' 495; on 200000 it gives 199000 and q 1985. Both branches give 500 at 100000,
                    ' so the scale has no jump.
                    If AnnualPrem > 50000 And AnnualPrem < 100001 Then
                        q = (AnnualPrem - 50000) * 0.01
                    ElseIf AnnualPrem > 100000 Then
                        q = (AnnualPrem - 100000) * 0.015 + 500
                    End If

                    If cbTRsa.Checked = False Then
                        txtTRSA.Text = ""
                        txtTRprm.Text = ""

                    ElseIf Val(EntryAge.Text) <= 17 Or Val(EntryAge.Text) + Val(pmpolicyterm.Text) >= 61 Or Val(pmpolicyterm.Text) <= 9 Then
                        cbTRsa.Checked = False
                        txtTRSA.Text = ""
                        txtTRprm.Text = ""

                    ElseIf txtTRSA.Text <> "" Then
                        ' chk4 flags a rider SA that is not a whole thousand. The inner loop then
                        ' shows its message once and ends the routine, leaving the premium boxes
                        ' unchanged.
                        chk4 = (Val(txtTRSA.Text) Mod 1000 > 0)

                        If chk4 = False Then
                            ' The clamps apply in order, so the basic sum assured cap beats the
                            ' 100000 floor: with sum assured 50000, an entered 80000 goes up to
                            ' 100000 and then back down to 50000.
                            If Val(txtTRSA.Text) < 100000 Then txtTRSA.Text = "100000"
                            If Val(txtTRSA.Text) > Val(PMSumAssured.Text) Then txtTRSA.Text = PMSumAssured.Text
                            If Val(txtTRSA.Text) > 2500000 Then txtTRSA.Text = "2500000"

                            FindTermRiderRateSPLP(Val(EntryAge.Text), Val(pmpolicyterm.Text), 1)
                            ' The rider premium is TRrate per 1000 of rider SA, read after the
                            ' lookup call.
                            txtTRprm.Text = Math.Round(Val(txtTRSA.Text) * TRrate / 1000)
                        End If

                    Else
                        MsgBox("Term Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                        txtTRSA.Focus()
                        ' chk5 blocks the premium outputs, and the inner loop then clears it and
                        ' exits.
                        chk5 = True
                    End If
                    If chk4 = False Then
                        If chk5 = False Then
                            ' The basic premium is the annual premium less the rebate. The total
                            ' adds the rider premium, which is blank (0 through Val) when the
                            ' rider is off.
                            txtBasicSAModalPremium.Text = Math.Round(AnnualPrem - q)
                            txtTotalModalPremium.Text = Math.Round(AnnualPrem - q + Val(txtTRprm.Text))

                            cbCIR.Checked = False
                            cbPWB.Checked = False
                            txtCIRsa.Text = ""
                            txtPWBsa.Text = ""
                            txtCIRprm.Text = ""
                            txtPWBprm.Text = ""

                        End If

                    End If

                End If
            End If

            ' With chk4 clear this exits the routine, unless chk3 is still set on the first pass
            ' for term 10. In that case it switches to rate 976 and leaves the inner loop, so the
            ' outer loop recalculates.
            Do
                If chk4 = False Then
                    If chk3 = False Then
                        chk5 = False
                        Exit Sub
                    Else
                        chk3 = False
                        TPrate = 976
                        chk2 = True
                    End If
                End If
                If chk2 = True Then Exit Do
                chk4 = False
                MsgBox("Term Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                txtTRSA.Focus()
            Loop While chk4 = False
        Loop While chk2 = True

    End Sub

    Private Sub calprm174()
        '---------------------------------------------------------
        '*** JEEndowment  GROUP ****
        '- ---------------------------------------------------------

        Dim Pt As Integer = pmpolicyterm.Text
        ' Pt, Pm and Age convert the text directly, so these boxes must hold numbers, and EntryAge
        ' must already hold an age worked out earlier. This Age is local and hides the shared Age
        ' field.
        Dim Pm As Integer = pmpremiumterm.Text
        Dim Qsum As Double = Val(PMSumAssured.Text)
        Dim PaymentMode As String = pmMODE.Text
        Dim Age As Integer = EntryAge.Text

        Dim ModalPrem As Double = 0

        ' FindTabularPrm is called before TPrate is read in the formulas below.
        FindTabularPrm("174", Age, Pt, Pm)

        Dim Factor As Integer = 0
        Dim Discount, EDD As Double
        Discount = 0
        EDD = 0

        ' EDD is a flat amount taken off the rate per 1000, and it grows with the sum assured
        ' band.
        If Qsum < 50000 Then
            EDD = 0
        ElseIf Qsum >= 50000 And Qsum < 100000 Then
            EDD = 2.5
        ElseIf Qsum >= 100000 And Qsum < 200000 Then
            EDD = 7.5
        Else : EDD = 10
        End If

        ' The mode is chosen by its first letter. Yearly takes 2% off the rate, half-yearly 1%,
        ' quarterly and monthly nothing, and the yearly figure is divided by 1, 2, 4 or 12. With
        ' rate 50 and sum assured 100000, yearly gives (50-1-7.5)*100 = 4150 and half-yearly
        ' (50-0.5-7.5)*100/2 = 2100. Any other first letter leaves the premium at 0.
        If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "Y" Then
            Factor = 1
            Discount = 2
            ModalPrem = (TPrate - (TPrate * Discount / 100) - EDD) * Qsum / 1000
            ModalPrem = Math.Round(ModalPrem / Factor)
        End If

        If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "H" Then
            Factor = 2
            Discount = 1
            ModalPrem = (TPrate - (TPrate * Discount / 100) - EDD) * Qsum / 1000
            ModalPrem = Math.Round(ModalPrem / Factor)

        End If

        If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "Q" Then
            Factor = 4
            Discount = 0
            ModalPrem = (TPrate - (TPrate * Discount / 100) - EDD) * Qsum / 1000
            ModalPrem = Math.Round(ModalPrem / Factor)

        End If

        If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "M" Then
            Factor = 12
            Discount = 0
            ModalPrem = (TPrate - (TPrate * Discount / 100) - EDD) * Qsum / 1000
            ModalPrem = Math.Round(ModalPrem / Factor)

        End If

        txtBasicSAModalPremium.Text = ModalPrem
        txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
        POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text

        If cbAB.Checked = False Then
            txtABsa.Text = ""
            txtABprm.Text = ""

            txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text

        Else

            If Val(EntryAge.Text) < 18 Then
                cbAB.Checked = False

                txtABsa.Text = ""
                txtABprm.Text = ""

                txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
                POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text

            Else

                ' The accident benefit SA defaults to the basic sum assured, is then cut to a
                ' whole thousand and capped at 5000000.
                Dim CDB As Boolean = (txtABsa.Text = "")
                If CDB = True Then
                    txtABsa.Text = PMSumAssured.Text

                End If
                txtABsa.Text = Val(txtABsa.Text) - (Val(txtABsa.Text) Mod 1000)

                If Val(txtABsa.Text) > 5000000 Then
                    txtABsa.Text = "5000000"

                End If

                ' The AB premium is 1 per 1000 of SA a year, split by mode: 100000 monthly gives
                ' 8.33, rounded to 8. Math.Round rounds halves to even.
                If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "M" Then txtABprm.Text = Val(txtABsa.Text) / 12000
                If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "Q" Then txtABprm.Text = Val(txtABsa.Text) / 4000
                If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "H" Then txtABprm.Text = Val(txtABsa.Text) / 2000
                If Microsoft.VisualBasic.Mid(pmMODE.Text, 1, 1) = "Y" Then txtABprm.Text = Val(txtABsa.Text) / 1000
                txtABprm.Text = Math.Round(Val(txtABprm.Text) + 0)

                txtTotalModalPremium.Text = Val(txtBasicSAModalPremium.Text) + Val(txtABprm.Text)
                POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text

                ' Taking accident benefit clears the other riders.
                cbCIR.Checked = False
                cbTRsa.Checked = False
                cbPWB.Checked = False

                txtCIRsa.Text = ""
                txtTRSA.Text = ""
                txtPWBsa.Text = ""

                txtCIRprm.Text = ""
                txtTRprm.Text = ""
                txtPWBprm.Text = ""
            End If
        End If


    End Sub

    Private Sub CalPrm175()

        '------------------------------------------------
        '***  JEPAWater BENEFIT  ****
        ' -----------------------------------------------

        Dim Qsum As Double
        Dim ModalPrem As Double
        Dim ModalFact As Double
        Dim RrateF, Drate As Double
        Dim PayModeF, sql As String

        Dim oldb As OleDbCommand
        Dim oldbloc As OleDbConnection
        Dim dtrdr As OleDbDataReader

        ' A blank policy term stops the routine, while a blank premium term only gives a warning
        ' and is set to "01" before it is read into Pm.
        If pmpolicyterm.Text = "" Then
            MsgBox("Policy Term Blank", MsgBoxStyle.Information, u.strCompany)
            pmpolicyterm.Focus()
            Exit Sub
        End If

        If pmpremiumterm.Text = "" Then
            MsgBox("Premium Term Blank", MsgBoxStyle.Information, u.strCompany)
            pmpremiumterm.Text = "01"
        End If

        Dim QPlanno As String
        Dim Pt, Pm As Integer

        QPlanno = "175"
        Pt = pmpolicyterm.Text
        Pm = pmpremiumterm.Text
        ' This plan is single premium, so mode and premium term are forced whatever was entered;
        ' the terms are read before this.
        pmMODE.Text = "Single"
        pmpremiumterm.Text = "01"

        PayModeF = pmMODE.Text
        Qsum = Val(PMSumAssured.Text)

        CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
        If diffmm >= 6 Then
            Age = diffyyyy + 1
        Else
            Age = diffyyyy
        End If
        EntryAge.Text = Age


        '------------------ Rate Find & Double Rate -------------------
        sql = "select rate from TPrates where planno=" & Val(QPlanno) & " and term =" & Pt & " and premterm = 1 and age=" & Val(EntryAge.Text)


        ' The rate is looked up for plan 175, the entered term, premium term 1 and the entry age.
        oldbloc = New OleDbConnection(u.strConnXLDB)
        If oldbloc.State = ConnectionState.Closed Then oldbloc.Open()

        oldb = New OleDbCommand(sql, oldbloc)
        dtrdr = oldb.ExecuteReader()
        ' Read is called before the row check. When no row matches, TPrate stays 0 and both
        ' premiums come out as 0.
        dtrdr.Read()
        TPrate = 0
        If dtrdr.HasRows = True Then
            TPrate = dtrdr("rate")
        End If

        oldbloc.Close()
        oldbloc.Dispose()
        oldbloc = Nothing

        oldb.Dispose()
        oldb = Nothing
        '------------------------ Calculate Adv Pay-----------------------

        PayModeF = "Single"
        Dim Discount As Double = 0
        ' The discount percent depends on the sum assured band: none under 50000, then 5, 7 and 8.
        If Qsum >= 50000 And Qsum < 100000 Then
            Discount = 5
        ElseIf Qsum >= 100000 And Qsum < 200000 Then
            Discount = 7
        ElseIf Qsum >= 200000 Then
            Discount = 8
        End If

        ' With rate 900 and sum assured 100000 at 7%, the premium is 900*0.93*100 = 83700. Basic
        ' and total are equal because no rider is added.
        txtBasicSAModalPremium.Text = Math.Round(((TPrate - (TPrate * Discount / 100)) * Qsum / 1000))
        txtTotalModalPremium.Text = Math.Round(((TPrate - (TPrate * Discount / 100)) * Qsum / 1000))


        cbCIR.Checked = False
        cbTRsa.Checked = False
        cbPWB.Checked = False

        txtCIRsa.Text = ""
        txtTRSA.Text = ""
        txtPWBsa.Text = ""

        txtCIRprm.Text = ""
        txtTRprm.Text = ""
        txtPWBprm.Text = ""

    End Sub


End Class
