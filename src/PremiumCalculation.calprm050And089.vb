' Works out modal premiums on this form for two plans: plan 50 with a PWB rider in Calprm050, and
' plan 89 joint life with an AB rider in calprm089. Both read their inputs from the form's text
' boxes and call CalAge, which fills the shared diffyyyy and diffmm fields that they read straight
' afterwards. Both look up rates through OleDb on u.strConnXLDB and use the class-level TPrate.
' Results go back into the premium text boxes, and the total is also copied to
' POLICY_MASTER.txtTotalModalPremium.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    Private Sub Calprm050()
        Dim AgeLmtExceeded As Boolean = False
        Dim AProuprmLmt As Boolean = False
        Dim SAHlfYrPrmLmt As Boolean = False
        Dim SAQtrPrmLmt As Boolean = False
        Dim SAMlyPrmLmt As Boolean = False
        Dim LastStepDone As Boolean = False
        Dim polterm As Integer
        Dim premterm As Integer

        polterm = pmpolicyterm.Text
        premterm = pmpremiumterm.Text
        Dim mode As String
        Dim EAge As Integer
        EAge = 0
        Dim SAss As Double
        SAss = Val(PMSumAssured.Text)
        Dim ABprm As Double
        ABprm = 0
        mode = pmMODE.Text 'Mode
        Call CalAge(pmdocdd.Text, pmdocmm.Text, pmdocyyyy.Text, pmdobdd.Text, pmdobmm.Text, pmdobyyyy.Text)
        Dim nos As Integer
        ' The cap comes before the rounding, and 10000000 is already a multiple of 5000. An entry
        ' of 123456 is rounded down to 120000, and 12345678 becomes 10000000 with no rounding
        ' needed.
        If Val(PMSumAssured.Text) > 10000000 Then
            PMSumAssured.Text = "10000000"
            MsgBox("Sum Assured Reduced to maximum of 100,00,000.", MsgBoxStyle.Information, u.strCompany)
        End If

        If (Val(PMSumAssured.Text)) Mod 5000 > 0 Then
            PMSumAssured.Text = Val(PMSumAssured.Text) - (Val(PMSumAssured.Text)) Mod 5000
            MsgBox("Sum Assured made multiple of 5000.", MsgBoxStyle.Information, u.strCompany)
        End If

        ' Read again because the two checks above may have rewritten PMSumAssured.
        SAss = Val(PMSumAssured.Text)
        EntryAge.Text = diffyyyy
        EAge = Val(EntryAge.Text)

        ' Only the first letter is tested, so any mode starting with Y, H or Q passes. Any other
        ' mode sets LastStepDone so the closing loop ends without a second message.
        If Not (Mid(pmMODE.Text, 1, 1) = "Y" Or Mid(pmMODE.Text, 1, 1) = "H" Or Mid(pmMODE.Text, 1, 1) = "Q") Then
            MsgBox("Mly/Single Premium mode not allowed.", MsgBoxStyle.Information, u.strCompany)
            LastStepDone = True
        Else

            Dim strSql As String = "select rate from TPrates where planno=50 and premterm = ? and age = ?"
            Dim conn As New OleDb.OleDbConnection(u.strConnXLDB)

            Dim cmd As OleDb.OleDbCommand
            Dim dtr As OleDb.OleDbDataReader

            If conn.State = ConnectionState.Open Then conn.Close()
            conn.Open()

            cmd = New OleDb.OleDbCommand(strSql, conn)
            cmd.Parameters.AddWithValue("@premterm", premterm)
            cmd.Parameters.AddWithValue("@age", EAge)
            dtr = cmd.ExecuteReader
            ' If no rate row matches, TPrate stays 0. ABprm then comes out at zero or below, so
            ' the premium check shows the under-1200 message.
            dtr.Read()
            TPrate = 0

            If dtr.HasRows Then
                TPrate = dtr.Item("rate")
            End If

            conn.Close()
            conn.Dispose()
            conn = Nothing
            cmd.Dispose()
            cmd = Nothing

            Dim modefactor As Integer
            Dim modeloading As Double
            Dim ssSrvTax As Double
            modefactor = 0
            modeloading = 0
            ssSrvTax = 0

            ' The rebate is taken off the rate per thousand. Because the sum assured is a multiple
            ' of 5000 here, anything above 100000 is at least 105000.
            If SAss >= 55000 Then
                If SAss >= 55000 And SAss <= 100000 Then
                    ssSrvTax = 0.5
                Else
                    ssSrvTax = 1
                End If
            Else
                ssSrvTax = 0
            End If

            ' Example: TPrate 50 and SA 100000 give a rebate of 0.5, so (50 - 0.75 - 0.5) * 100 =
            ' 4875.
            If Mid(pmMODE.Text, 1, 1) = "Y" Then
                modefactor = 1
                modeloading = 1.5
                ABprm = (TPrate - (TPrate * modeloading / 100) - ssSrvTax) * SAss / 1000
                ' The 1200 floor is tested on the annual amount, before it is divided by the mode
                ' factor. The same holds for the H and Q branches below.
                AProuprmLmt = (ABprm < 1200)
                If AProuprmLmt = False Then
                    ABprm = Math.Round(ABprm / modefactor)
                End If
            End If

            ' A yearly mode still passes through the H and Q blocks. Their flags stay False, so
            ' control reaches the rider step.
            If AProuprmLmt = False Then
                ' Half-yearly has no mode loading. Example: TPrate 50 and SA 100000 give (50 -
                ' 0.5) * 100 = 4950 a year, which becomes 2475 per half year.
                If Mid(pmMODE.Text, 1, 1) = "H" Then
                    modefactor = 2
                    modeloading = 0
                    ABprm = (TPrate - (TPrate * modeloading / 100) - ssSrvTax) * SAss / 1000
                    SAHlfYrPrmLmt = (ABprm < 1200)
                    If SAHlfYrPrmLmt = False Then
                        ABprm = Math.Round(ABprm / modefactor)
                    End If
                End If

                If SAHlfYrPrmLmt = False Then
                    ' Example: 4950 / 4 = 1237.5. Math.Round uses banker's rounding by default, so
                    ' this rounds to 1238.
                    If Mid(pmMODE.Text, 1, 1) = "Q" Then
                        modefactor = 4
                        modeloading = 0
                        ABprm = (TPrate - (TPrate * modeloading / 100) - ssSrvTax) * SAss / 1000
                        SAQtrPrmLmt = (ABprm < 1200)
                        If SAQtrPrmLmt = False Then
                            ABprm = Math.Round(ABprm / modefactor)
                        End If
                    End If

                    If SAQtrPrmLmt = False Then

                        Dim propage As Integer
                        propage = 0

                        ' A blank or non-numeric age stops here, before any rider or total is
                        ' written.
                        If (Not (txtPropAge.Text = "" Or Not (IsNumeric(txtPropAge.Text)))) Then
                            propage = Val(txtPropAge.Text)
                        Else
                            MsgBox("Please enter proposer's age")
                            Exit Sub
                        End If

                        ' Setting this flag skips the rider step, and the closing loop then shows
                        ' the age message.
                        AgeLmtExceeded = (propage < 18)

                        If AgeLmtExceeded = False Then

                            Dim yrs As Integer
                            ' yrs is 18 minus the entry age. An entry age of 5 looks up duration
                            ' 13.
                            yrs = 18 - Val(EntryAge.Text)
                            Dim PWBQrySql As String = ""

                            ' The proposer's age picks the rate column. Any whole age of 18 or
                            ' more lands in exactly one band, with everything above 45 using
                            ' age4650.
                            If propage < 26 Then
                                nos = 25
                                PWBQrySql = "select age025  as PWBrate from PWBrates102and109  where duration = ?"
                            Else
                                If propage > 25 And propage < 31 Then
                                    nos = 30
                                    PWBQrySql = "select age2631 as PWBrate from PWBrates102and109  where duration = ?"
                                Else
                                    If propage > 30 And propage < 36 Then
                                        nos = 35
                                        PWBQrySql = "select age3135 as PWBrate from PWBrates102and109  where duration = ?"
                                    Else
                                        If propage > 35 And propage < 41 Then
                                            nos = 40
                                            PWBQrySql = "select age3640 as PWBrate from PWBrates102and109  where duration = ?"
                                        Else
                                            If propage > 40 And propage < 46 Then
                                                nos = 45
                                                PWBQrySql = "select age4145 as PWBrate from PWBrates102and109  where duration = ?"
                                            Else
                                                If propage > 45 Then
                                                    nos = 50
                                                    PWBQrySql = "select age4650 as PWBrate from PWBrates102and109  where duration = ?"
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            Dim PWBconn As New OleDb.OleDbConnection(u.strConnXLDB)

                            Dim PWBcmd As OleDb.OleDbCommand
                            Dim PWBdtr As OleDb.OleDbDataReader

                            If PWBconn.State = ConnectionState.Open Then PWBconn.Close()
                            PWBconn.Open()

                            PWBcmd = New OleDb.OleDbCommand(PWBQrySql, PWBconn)
                            PWBcmd.Parameters.AddWithValue("@duration", yrs)
                            PWBdtr = PWBcmd.ExecuteReader
                            ' If no row matches the duration, PWBrate stays 0 and the rider
                            ' premium comes out as 0.
                            PWBdtr.Read()
                            Dim PWBrate As Double
                            PWBrate = 0

                            If PWBdtr.HasRows Then
                                PWBrate = PWBdtr.Item("pwbrate")
                            End If

                            PWBconn.Close()
                            PWBconn.Dispose()
                            PWBconn = Nothing
                            PWBcmd.Dispose()
                            PWBcmd = Nothing

                            ' The rider's sum assured is the modal basic premium, not the policy
                            ' sum assured.
                            txtPWBsa.Text = ABprm

                            If Not Mid(pmMODE.Text, 1, 1) = "Y" Then
                                PWBrate = PWBrate / 100
                                txtPWBprm.Text = Val(txtPWBsa.Text) * PWBrate
                            Else
                                PWBrate = PWBrate * 0.985
                                txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * PWBrate / 100)
                            End If
                            txtPWBprm.Text = Math.Round(Val(txtPWBprm.Text) + 0)

                            txtBasicSAModalPremium.Text = ABprm
                            ' Total modal premium is the rider premium plus the basic modal
                            ' premium.
                            txtTotalModalPremium.Text = Val(txtPWBprm.Text) + ABprm
                            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text

                            LastStepDone = True
                        End If
                    End If
                End If
            End If
        End If

        ' The loop runs at most two passes. On the first pass it shows the message for whichever
        ' flag is set, or marks a successful run. On the second pass it reaches the Exit Sub
        ' branch because SAMlyPrmLmt is now True. At most one flag can be True at a time.
        Do
            If AgeLmtExceeded = False Then
                If SAQtrPrmLmt = False Then
                    If SAHlfYrPrmLmt = False Then
                        If AProuprmLmt = False Then
                            ' If no flag is set and LastStepDone is still False, this branch exits
                            ' at once with no message.
                            If SAMlyPrmLmt = False And LastStepDone = True Then
                                SAMlyPrmLmt = True
                            Else
                                SAMlyPrmLmt = False
                                Exit Sub
                            End If
                        Else
                            AProuprmLmt = False
                            MsgBox("Annualised Premium less than 1200/-.", MsgBoxStyle.Information, u.strCompany)
                            SAMlyPrmLmt = True
                        End If
                    Else
                        SAHlfYrPrmLmt = False
                        MsgBox("Annualised Premium less than 1200/-.", MsgBoxStyle.Information, u.strCompany)
                        SAMlyPrmLmt = True
                    End If
                Else
                    SAQtrPrmLmt = False
                    MsgBox("Annualised Premium less than 1200/-.", MsgBoxStyle.Information, u.strCompany)
                    SAMlyPrmLmt = True
                End If
            Else
                AgeLmtExceeded = False
                MsgBox("Proposer's age less than 18", MsgBoxStyle.Information, u.strCompany)
                SAMlyPrmLmt = True
            End If
        Loop While SAMlyPrmLmt

    End Sub


    ''' <summary>
    ''' Runs only for plan code 89 or 089. A "Single" mode skips the calculation and is handled by
    ''' the loop at the end of the method.
    ''' </summary>
    Private Sub calprm089()
        Dim wife_Husband_SameAge As Boolean = False

        If (pmPLANCODE.Text = "89" Or pmPLANCODE.Text = "089") Then
            ' Because the box is forced on here, the If just below always takes its True branch.
            cbAB.Checked = True

            If cbAB.Checked Then
                ' The AB sum assured is copied before the 5000000 cap, so txtABsa keeps the value
                ' as entered.
                txtABsa.Text = PMSumAssured.Text
                If Val(PMSumAssured.Text) > 5000000 Then
                    PMSumAssured.Text = "5000000"
                End If
            End If
            ' Despite its name, this flag is True only when the mode text is exactly "Single".
            wife_Husband_SameAge = (pmMODE.Text = "Single")

            Dim propYrs, insYrs As Integer

            If Not wife_Husband_SameAge Then

                'DOB of Insured
                propYrs = 0
                insYrs = 0
                ' The prompt repeats until CheckDOB sets validBit. The DOB field then holds the
                ' entered text.
                validBit = False
                While Not validBit
                    DOB = InputBox("DOB of Husband as dd/mm/yyyyy")
                    CheckDOB()
                End While
                ' Day, month and year are cut by position, which assumes the dd/mm/yyyy layout.
                pmdobdd.Text = Mid(DOB, 1, 2)
                pmdobmm.Text = Mid(DOB, 4, 2)
                pmdobyyyy.Text = Mid(DOB, 7, 4)

                CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(Mid(DOB, 1, 2)), Val(Mid(DOB, 4, 2)), Val(Mid(DOB, 7, 4)))


                ' Age is taken at the nearest birthday. For example, 34 years and 7 months counts
                ' as 35.
                insYrs = If(diffmm >= 6, (diffyyyy + 1), diffyyyy)

                validBit = False
                While Not validBit
                    ' The wife's DOB only feeds propYrs. The pmdob boxes keep the husband's date.
                    DOB = InputBox("DOB of Wife as dd/mm/yyyyy")
                    CheckDOB()
                End While

                'DOB of Proposer
                CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(Mid(DOB, 1, 2)), Val(Mid(DOB, 4, 2)), Val(Mid(DOB, 7, 4)))

                propYrs = If(diffmm >= 6, (diffyyyy + 1), diffyyyy)

                Dim diffInyrs As Integer
                diffInyrs = 0

                ' diffInyrs is the absolute gap between the two ages, used as the key for the
                ' jointlife table.
                If propYrs >= insYrs Then
                    diffInyrs = propYrs - insYrs
                Else
                    diffInyrs = insYrs - propYrs
                End If


                Dim AgeDifferenceFactor As Integer
                AgeDifferenceFactor = 0

                Dim conn As New OleDb.OleDbConnection(u.strConnXLDB)

                Dim cmd As OleDb.OleDbCommand
                Dim dtr As OleDb.OleDbDataReader

                Dim strSql As String
                strSql = "SELECT factor from jointlife where diff = ?"

                cmd = New OleDb.OleDbCommand(strSql, conn)
                cmd.Parameters.AddWithValue("@diff", diffInyrs)

                If conn.State = ConnectionState.Open Then conn.Close()
                conn.Open()

                dtr = cmd.ExecuteReader
                dtr.Read()

                ' If the gap has no row in the table, the factor is 0 and the younger age is used
                ' unchanged.
                If dtr.HasRows Then
                    AgeDifferenceFactor = dtr.Item("factor")
                Else
                    AgeDifferenceFactor = 0
                End If

                dtr.Close()
                conn.Close()
                conn.Dispose()
                cmd.Dispose()

                Dim AgeOfOlderlife As Integer
                AgeOfOlderlife = 0
                ' The factor is added to the smaller of the two ages. When both are equal, insYrs
                ' is used. For example, ages 40 and 35 with a factor of 2 give an entry age of 37.
                If propYrs >= insYrs Then
                    AgeOfOlderlife = insYrs + AgeDifferenceFactor
                Else
                    AgeOfOlderlife = propYrs + AgeDifferenceFactor
                End If

                EntryAge.Text = AgeOfOlderlife

                ' The adjustments below work on TPrate as it stands after this call.
                FindTabularPrm(Val(pmPLANCODE.Text), Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))


                ' Quarterly, and any mode text not listed, leave the rate unchanged.
                If pmMODE.Text = "Yearly" Then
                    TPrate = TPrate - (TPrate * 3 / 100)
                ElseIf pmMODE.Text = "Half Yearly" Then
                    TPrate = TPrate - (TPrate * 1.5 / 100)
                ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                    TPrate = TPrate + (TPrate * 5 / 100)
                End If

                ' A sum assured strictly between 100000 and 105000 gets no rebate. This plan does
                ' not round to 5000.
                If Val(PMSumAssured.Text) >= 55000 And Val(PMSumAssured.Text) <= 100000 Then
                    TPrate = TPrate - 1
                ElseIf Val(PMSumAssured.Text) >= 105000 Then
                    TPrate = TPrate - 2
                End If

                ' Example: SA 200000 yearly with TPrate 50 gives 48.5, then 46.5 after the rebate,
                ' so the premium is 200000 * 46.5 / 1000 = 9300. Any mode other than the three
                ' named, including "Monthly - Ordinary", is divided by 12000.
                If pmMODE.Text = "Yearly" Then
                    txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 1000, 0)
                ElseIf pmMODE.Text = "Half Yearly" Then
                    txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 2000, 0)
                ElseIf pmMODE.Text <> "Quarterly" Then
                    txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 12000, 0)
                Else
                    txtBasicSAModalPremium.Text = Math.Round(Val(PMSumAssured.Text) * TPrate / 4000, 0)
                End If

                ' The AB rate is 2 per thousand of txtABsa, split by mode in the same way as the
                ' basic premium. For example, 200000 gives 400 yearly or 100 quarterly.
                If cbAB.Checked = True Then
                    If pmMODE.Text = "Yearly" Then
                        txtABprm.Text = Math.Round(Val(txtABsa.Text) * 2 / 1000, 0)
                    ElseIf pmMODE.Text = "Half Yearly" Then
                        txtABprm.Text = Math.Round(Val(txtABsa.Text) * 2 / 2000, 0)
                    ElseIf pmMODE.Text <> "Quarterly" Then
                        txtABprm.Text = Math.Round(Val(txtABsa.Text) * 2 / 12000, 0)
                    Else
                        txtABprm.Text = Math.Round(Val(txtABsa.Text) * 2 / 4000, 0)
                    End If

                Else
                    txtABprm.Text = ""
                    txtABsa.Text = ""
                End If
                ' POLICY_MASTER gets the same sum, worked out again rather than read from the box.
                txtTotalModalPremium.Text = Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text)
                POLICY_MASTER.txtTotalModalPremium.Text = Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text)

                ' A negative basic or total premium blanks both boxes.
                If Val(txtBasicSAModalPremium.Text) < 0 Or Val(txtTotalModalPremium.Text) < 0 Then
                    MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                    txtTotalModalPremium.Text = ""
                    txtBasicSAModalPremium.Text = ""
                End If

                ' Plan 89 takes only the AB rider, so the CIR, TR and PWB riders are cleared.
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

        ' This block runs at most once, because Exit Sub follows. It shows the single-premium
        ' message and calls ZeroALL.
        While wife_Husband_SameAge
            wife_Husband_SameAge = False
            MsgBox("Single Premium not available for plan 89.", MsgBoxStyle.Information, u.strCompany)
            ZeroALL()
            Exit Sub
        End While

    End Sub

End Class
