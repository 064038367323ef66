' Works out rates and premiums for the form. CalAge splits the gap between two day-month-year
' triples into days, months and years. The rate lookups and both plan routines each open a new
' OleDb connection from u.strConnXLDB, read only the first Rate returned, keep it in a variable
' outside the method (0 when no row matches) and close the connection. CALPRM002 and CALPRM008
' read their inputs from the form's text boxes, turn a per-thousand rate into a rounded premium,
' and write it and any rider changes back to the boxes, so those boxes must be filled before
' either runs.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Borrows 30 days or 12 months when a part would go negative and leaves the result in diffdd,
    ''' diffmm and diffyyyy. For example, day 5 month 3 against day 20 month 7 with years 30 apart
    ''' becomes day 35 month 2, then month 14 with the years 29 apart, giving 15 days, 7 months and
    ''' 29 years.
    ''' </summary>
    Private Sub CalAge(ByVal docDD, ByVal docMM, ByVal docYYYY, ByVal dobdd, ByVal dobmm, ByVal dobYYYY)
        If Val(docDD) < Val(dobdd) Then docDD = Val(docDD) + 30 : docMM = Val(docMM) - 1
        diffdd = Val(docDD) - Val(dobdd)
        If Val(docMM) < Val(dobmm) Then docMM = Val(docMM) + 12 : docYYYY = Val(docYYYY) - 1
        diffmm = Val(docMM) - Val(dobmm)
        diffyyyy = Val(docYYYY) - Val(dobYYYY)
    End Sub
    ''' <summary>
    ''' Holds the rate found by calcirRate807; it is reset to 0 before each lookup, so it stays 0
    ''' when no row matches.
    ''' </summary>
    Dim cirRate807 As Double
    Private Sub calcirRate178(ByVal age, ByVal accumulationperiod, ByVal ppt)
        Dim term, premterm As Integer
        term = accumulationperiod
        premterm = ppt
        Dim age1 As Integer = age
        Dim mycmd As OleDb.OleDbCommand
        Dim mycon As OleDb.OleDbConnection
        Dim myrd As OleDb.OleDbDataReader
        Dim sql As String = ""
        ' Equal accumulation and premium terms read the CIrates row keyed with premterm 100;
        ' premium terms of 6 or 1 read Cirrate178, keyed by accumulationperiod instead of term.
        If term = premterm Then
            sql = "select Rate from CIrates where  age =" & age1 & " and term=" & term & " and premterm= " & "100"
        ElseIf premterm = 6 Then
            sql = "select Rate from Cirrate178 where  age =" & age1 & " and accumulationperiod=" & term & " and premterm= " & "6"
        ElseIf premterm = 1 Then
            sql = "select Rate from Cirrate178 where  age =" & age1 & " and accumulationperiod=" & term & " and premterm= " & "1"
        End If
        mycon = New OleDb.OleDbConnection(u.strConnXLDB)
        If mycon.State = ConnectionState.Closed Then
            mycon.Open()
        End If
        mycmd = New OleDb.OleDbCommand(sql, mycon)
        myrd = mycmd.ExecuteReader()
        myrd.Read()
        ' Cleared first so that a lookup with no matching row leaves 0 rather than an earlier
        ' rate.
        CIRate = 0
        If myrd.HasRows = True Then
            CIRate = myrd.Item("rate")
        End If
        mycon.Close()
        mycon.Dispose()
        mycon = Nothing
        mycmd.Dispose()
        mycmd = Nothing
    End Sub
    Private Sub calcirRate807()
        Dim policyterm As Integer
        Dim premiumterm As Integer
        Dim age As Integer
        policyterm = Val(pmpolicyterm.Text)
        premiumterm = Val(pmpremiumterm.Text)
        age = Val(EntryAge.Text)
        Dim mycmd As OleDb.OleDbCommand
        Dim mycon As OleDb.OleDbConnection
        Dim myrd As OleDb.OleDbDataReader
        Dim sql As String = ""
        ' A fully paid-up term (premium term equal to policy term) uses the premterm 100 row; any
        ' other premium term is matched as entered.
        If Val(pmpolicyterm.Text) = Val(pmpremiumterm.Text) Then
            sql = "select Rate from CIrates where  age =" & age & " and term=" & policyterm & " and premterm= " & "100"
        Else
            sql = "select Rate from CIrates where  age =" & age & " and term=" & policyterm & " and premterm=" & premiumterm
        End If
        mycon = New OleDb.OleDbConnection(u.strConnXLDB)
        If mycon.State = ConnectionState.Open Then
            mycon.Close()
        End If
        mycon.Open()
        mycmd = New OleDb.OleDbCommand(sql, mycon)
        myrd = mycmd.ExecuteReader()
        myrd.Read()
        cirRate807 = 0
        If myrd.HasRows = True Then
            cirRate807 = myrd.Item("rate")
        End If
        mycon.Close()
        mycon.Dispose()
        mycon = Nothing
        mycmd.Dispose()
        mycmd = Nothing
    End Sub
    Private Sub CALPRM002()
        Dim planNo As String = "002"
        Dim policyterm, premiumterm As Integer
        ' These implicit conversions raise an error on non-numeric text, unlike the Val calls used
        ' for the sum assured.
        policyterm = pmpolicyterm.Text
        premiumterm = pmpremiumterm.Text
        Dim mfordiscount As String
        mfordiscount = pmMODE.Text
        Dim age As Integer
        age = EntryAge.Text
        Dim sumassured As Double
        sumassured = Val(PMSumAssured.Text)
        Dim modalpremium As Double
        modalpremium = 0
        Dim mycmd As OleDb.OleDbCommand
        Dim mycon As OleDb.OleDbConnection
        Dim myrd As OleDb.OleDbDataReader
        Dim sql As String
        ' Val turns the plan number "002" into 2 for the query; the rate is keyed by plan and age
        ' only.
        sql = "select rate from TPrates where planno=" & Val(planNo) & " and age=" & age
        mycon = New OleDb.OleDbConnection(u.strConnXLDB)
        If mycon.State = ConnectionState.Open Then
            mycon.Close()
        End If
        mycon.Open()
        mycmd = New OleDb.OleDbCommand(sql, mycon)
        myrd = mycmd.ExecuteReader()
        myrd.Read()
        TPrate = 0
        If myrd.HasRows = True Then
            TPrate = myrd.Item("rate")
        End If
        mycon.Close()
        mycon.Dispose()
        mycon = Nothing
        mycmd.Dispose()
        mycmd = Nothing
        Dim mfACC As Integer
        Dim DisACC As Double
        Dim MorSB As Double
        mfACC = 0
        DisACC = 0
        MorSB = 0
        ' The Single mode never gets a discount; 55000 to 100000 gets 1 per thousand, any other
        ' amount above 50000 gets 2, and the rest get none.
        If mfordiscount = "Single" Then
            'No Discount
            DisACC = 0
        ElseIf sumassured >= 55000 And sumassured <= 100000 Then
            'Discount 1
            DisACC = 1
        ElseIf sumassured > 50000 Then
            'Discount 2
            DisACC = 2
        Else
            'No Discount
            DisACC = 0
        End If
        ' The mode's first letter picks the divisor and a percentage loading taken off the rate.
        ' For example, with a rate of 50, a sum assured of 100000 and discount 1, the annual
        ' premium is (50 - 1.5 - 1) * 100 = 4750.
        If Mid(pmMODE.Text, 1, 1) = "Y" Then
            'Annual 
            mfACC = 1
            MorSB = 3
            modalpremium = (TPrate - ((TPrate * MorSB) / 100) - DisACC) * sumassured / 1000
            modalpremium = Math.Round(modalpremium / mfACC)
        End If
        ' Same example half-yearly: (50 - 0.75 - 1) * 100 / 2 = 2412.5, which Math.Round takes to
        ' the even 2412.
        If Mid(pmMODE.Text, 1, 1) = "H" Then
            'Half-Year
            mfACC = 2
            MorSB = 1.5
            modalpremium = (TPrate - ((TPrate * MorSB) / 100) - DisACC) * sumassured / 1000
            modalpremium = Math.Round(modalpremium / mfACC)
        End If
        ' Quarterly and monthly modes take nothing off the rate and only divide by 4 or 12.
        If Mid(pmMODE.Text, 1, 1) = "Q" Then
            'Quarterly 
            mfACC = 4
            MorSB = 0
            modalpremium = (TPrate - ((TPrate * MorSB) / 100) - DisACC) * sumassured / 1000
            modalpremium = Math.Round(modalpremium / mfACC)
        End If
        If Mid(pmMODE.Text, 1, 1) = "M" Then
            'Monthly
            mfACC = 12
            MorSB = 0
            modalpremium = (TPrate - ((TPrate * MorSB) / 100) - DisACC) * sumassured / 1000
            modalpremium = Math.Round(modalpremium / mfACC)
        End If
        txtBasicSAModalPremium.Text = modalpremium
        ' With the AB box unticked, the total premium is just the basic premium.
        If cbAB.Checked = False Then
            txtABsa.Text = ""
            txtABprm.Text = ""
            txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
        Else
            If Val(EntryAge.Text) >= 18 Then
                If txtABsa.Text = "" Then
                    txtABsa.Text = PMSumAssured.Text
                End If
                ' The AB sum assured defaults to the main sum assured, is cut down to whole
                ' thousands and is capped at 5000000.
                txtABsa.Text = Val(txtABsa.Text) - Val(txtABsa.Text) Mod 1000
                If Val(txtABsa.Text) > 5000000 Then
                    txtABsa.Text = "5000000"
                End If
                ' The AB premium is 1 per thousand a year split by mode; for example, 250000
                ' monthly gives 250000 / 12000 = 20.83, rounded to 21.
                If Mid(pmMODE.Text, 1, 1) = "M" Then
                    'Monthly
                    txtABprm.Text = Val(txtABsa.Text) / 12000
                End If
                If Mid(pmMODE.Text, 1, 1) = "Q" Then
                    'Quarterly
                    txtABprm.Text = Val(txtABsa.Text) / 4000
                End If
                If Mid(pmMODE.Text, 1, 1) = "H" Then
                    'Half-Year
                    txtABprm.Text = Val(txtABsa.Text) / 2000
                End If
                If Mid(pmMODE.Text, 1, 1) = "Y" Then
                    'Annual
                    txtABprm.Text = Val(txtABsa.Text) / 1000
                End If
                txtABprm.Text = Math.Round(Val(txtABprm.Text) + 0)
                txtTotalModalPremium.Text = Val(txtBasicSAModalPremium.Text) + Val(txtABprm.Text)
                ' Choosing AB clears the CIR, TR and PWB riders and their amounts.
                cbCIR.Checked = False
                cbTRsa.Checked = False
                cbPWB.Checked = False
                txtCIRsa.Text = ""
                txtTRSA.Text = ""
                txtPWBsa.Text = ""
                txtCIRprm.Text = ""
                txtTRprm.Text = ""
                txtPWBprm.Text = ""
            Else
                ' Under age 18 the AB box is unticked and its amounts are cleared.
                cbAB.Checked = False
                txtABsa.Text = ""
                txtABprm.Text = ""
                txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
            End If
        End If

    End Sub
    Private Sub CALPRM008()
        Dim planNo As String = "008"
        Dim policyterm, premiumterm As Integer
        policyterm = pmpolicyterm.Text
        ' The text "01" converts to 1, matching the premterm = 1 row queried below.
        premiumterm = "01"
        Dim mfordiscount As String
        mfordiscount = pmMODE.Text
        Dim age As Integer
        age = EntryAge.Text
        Dim sumassured As Double
        sumassured = Val(PMSumAssured.Text)
        Dim modalpremium As Double
        modalpremium = 0
        Dim mycmd As OleDb.OleDbCommand
        Dim mycon As OleDb.OleDbConnection
        Dim myrd As OleDb.OleDbDataReader
        Dim sql As String
        ' Rounds the sum assured box down to a multiple of 5000; sumassured was read above, so the
        ' premium uses the amount as entered.
        If Val(PMSumAssured.Text) Mod (5000) > 0 Then
            PMSumAssured.Text = Val(PMSumAssured.Text) - Val(PMSumAssured.Text) Mod (5000)
        End If
        ' The term runs to age 80 but is never less than 40; for example, entry age 45 gives 35,
        ' raised to 40.
        pmpolicyterm.Text = 80 - Val(EntryAge.Text)
        If Val(pmpolicyterm.Text) < 40 Then pmpolicyterm.Text = "40"
        sql = "select rate from TPrates where planno=" & Val(planNo) & " and age=" & age & " and premterm = 1"
        mycon = New OleDb.OleDbConnection(u.strConnXLDB)
        If mycon.State = ConnectionState.Open Then
            mycon.Close()
        End If
        mycon.Open()
        mycmd = New OleDb.OleDbCommand(sql, mycon)
        myrd = mycmd.ExecuteReader()
        myrd.Read()
        TPrate = 0
        If myrd.HasRows = True Then
            TPrate = myrd.Item("rate")
        End If
        mycon.Close()
        mycon.Dispose()
        mycon = Nothing
        mycmd.Dispose()
        mycmd = Nothing
        Dim mfACC As Integer
        Dim DisACC As Double
        mfACC = 1
        DisACC = 0
        ' Here 55000 to 100000 gets 1 per thousand, above 100000 gets 2, and smaller amounts get
        ' none.
        If sumassured >= 55000 And sumassured <= 100000 Then
            'Discount 1
            DisACC = 1
        ElseIf sumassured > 100000 Then
            'Discount 2
            DisACC = 2
        Else
            'No Discount
            DisACC = 0
        End If
        ' No mode loading or split applies since mfACC is 1; for example, a rate of 60 with 100000
        ' assured gives (60 - 1) * 100 = 5900.
        modalpremium = (TPrate - DisACC) * sumassured / 1000
        modalpremium = Math.Round(modalpremium / mfACC)
        txtBasicSAModalPremium.Text = modalpremium
        txtTotalModalPremium.Text = modalpremium
        ' Any AB, TR or PWB selection is dropped and all rider amounts are cleared, so the total
        ' equals the basic premium.
        cbAB.Checked = False
        txtABsa.Text = ""
        txtABprm.Text = ""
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
