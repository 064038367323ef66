' Computes surrender, loan, paid-up and maturity figures for four policy tables and writes them
' into the form's text boxes. Each routine turns the commencement date (day/month/year text) and
' the paid-up-to date (month/year text) into month counts, derives whole years paid, then either
' fills the boxes or shows a message box naming the policy. docalculations75 reads shared fields
' such as vestedbonus, PaidupFactorMB, svRATE, BonuscurrentRate and FABrate right after calling
' the matching helper routines, and leaves its results in class-level SV, LV, MV and vestedbonus.
' The other three look up rates by EntryAge805 through OleDb and keep their figures local.
Imports System.Data.OleDb

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    'Table 28 LIC II table 75
    Private Sub docalculations75(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        ' Set only when the policy has run its full term; it later sends control to the maturity
        ' message at the end of the routine.
        Dim maturitycase As Boolean = False
        ' Both flags drive the closing Do loop: FullTermServicesNotDone suppresses the results and
        ' shows the DOC/FUP error, while firsttimeonly forces one extra pass that writes zeros
        ' after a maturity message.
        Dim firsttimeonly As Boolean = False
        Dim FullTermServicesNotDone As Boolean = False
        Dim PaidupValue As Double = 0

        If Val(Mid(xDOC, 4, 2)) >= 4 Then        'doc taken from param xDOC in which day is not considered
            AorJ = "A"
        Else
            ' Example: DOC "15/03/2010" gives month 3, which is below 4, so "J"; any month from
            ' April on gives "A".
            AorJ = "J"
        End If

        If CmbStatusCode.Text <> "Others" Then         'spi mode

            If Mid(xPlanCode, 1, 1) = "0" Then  ' if leading zero do this
                ' Strips one leading zero, e.g. "075" becomes "75"; only the next two characters
                ' are kept.
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If


            'find vested bonus withSA and term and ppt irrespective of maturity or not
            CalBonusFromTable04(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

            ' vestedbonus may be zeroed below, so the value is kept for the maturity formula.
            VBsavedForMaturity = vestedbonus ' assign value to global variable before changing its value

            Dim modalfactor As Integer = 0
            Dim noofpremiumpaid As Integer
            Dim noofmonths As Integer

            ' Months counted from year zero, e.g. FUP "03/2020" gives 3 + 2020*12 = 24243; DOC
            ' "15/03/2010" gives 24123, so 120 months have been paid.
            noofpremiumpaid = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)

            noofmonths = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)

            If Mid(xMode, 1, 1) = "Y" Then
                modalfactor = 12
            ElseIf Mid(xMode, 1, 1) = "H" Then
                modalfactor = 6
            ElseIf Mid(xMode, 1, 1) = "Q" Then
                modalfactor = 3
            ElseIf Mid(xMode, 1, 1) = "M" Then
                modalfactor = 1
            ElseIf Mid(xMode, 1, 1) = "S" Then
                modalfactor = 1
            End If

            ' True when the months paid are not a whole number of modal periods, e.g. quarterly
            ' with 125 months paid: 125 Mod 3 = 2.
            FullTermServicesNotDone = (noofpremiumpaid - noofmonths) Mod modalfactor <> 0

            If Not (FullTermServicesNotDone) Then

                ' At least 36 months of premium must be paid before any paid-up, surrender or loan
                ' value is given; otherwise all four are zeroed.
                If noofpremiumpaid - noofmonths >= 36 Then

                    Dim TotYear As Integer
                    TotYear = noofpremiumpaid - noofmonths
                    ' Whole years paid, e.g. 125 months gives (125 - 5) / 12 = 10.
                    TotYear = (TotYear - (TotYear Mod 12)) / 12


                    'find paidupfactor for the first 3 years
                    FindPaidUpFactorMB(xPlanCode, TotYear)

                    ' Sum assured per thousand times the factor, e.g. 100000 with factor 400 gives
                    ' 40000.
                    PaidupValue = (xSA * PaidupFactorMB) / 1000 '4 year's paidup value on 12 fup

                    'determine the paidupvalue from the first table withSA/1000*paidupfactor

                    PaidupValue = PaidupValue + vestedbonus 'bonus for the initial 4 years

                    Dim doctotnooftwelves As Integer, xmm As Double
                    doctotnooftwelves = 0


                    doctotnooftwelves = Val(Mid(TodayDate.Text, 4, 2)) + (Val(Mid(TodayDate.Text, 7, 4)) * 12)

                    m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))

                    ' Months elapsed from commencement to the date in TodayDate, e.g. "10/06/2024"
                    ' against "15/03/2010" gives 24294 - 24123 = 171.
                    xmm = doctotnooftwelves - m.docMM

                    'compare date 

                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        ' A month not yet completed by day of month is dropped, so the example
                        ' becomes 170.
                        xmm = xmm - 1
                    End If

                    Dim [rem] As Double
                    Dim yer As Double
                    [rem] = xmm Mod 12
                    yer = (xmm - (xmm Mod 12)) / 12

                    ' Rounds the elapsed duration to half years: 4 to 8 spare months add 0.5 and 9
                    ' to 11 add 1, so 170 months (14 years, 2 months) stays 14.
                    If [rem] > 3 And [rem] < 9 Then
                        yer = yer + 0.5
                    ElseIf [rem] > 8 Then
                        yer = yer + 1
                    End If

                    ' Less than three years in force gives no values; from three years, a duration
                    ' reaching the term is treated as maturity and skips SV and LV.
                    If yer >= 3 Then
                        maturitycase = (yer >= xPolTerm)
                        If Not (maturitycase) Then

                            'find sv rate
                            FindSVrate(xPolTerm, yer)
                            SV = PaidupValue * svRATE / 100
                            LV = SV * (90 / 100)
                            ' Loan value is 90% of SV, rounded down to a multiple of 250, e.g. SV
                            ' 10100 gives 9090, then 9000.
                            LV = LV - (LV Mod 250)            'round off below 250
                        End If

                    Else
                        PaidupValue = 0
                        vestedbonus = 0
                        SV = 0
                        LV = 0
                    End If

                    '******end of finding pv but first four years*******
                Else
                    PaidupValue = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0

                End If

                ' Runs even when values were zeroed above, so MV is still estimated for
                ' non-maturity cases.
                If Not (maturitycase) Then
                    'now find 5 to term cases
                    Dim noofsecondperiod As Integer
                    Dim secondperiodPPT As Integer
                    Dim DeathBenfitCurrentBonus As Double
                    Dim secondBonusPV As Double
                    Dim FABMoneyBack As Double


                    noofsecondperiod = noofpremiumpaid - noofmonths

                    noofsecondperiod = noofsecondperiod - (noofsecondperiod Mod 12)

                    noofsecondperiod = noofsecondperiod / 12
                    ' Years still to run, e.g. term 20 with 10 full years paid gives 10.
                    secondperiodPPT = xPolTerm - noofsecondperiod
                    DeathBenfitCurrentBonus = 0

                    If noofsecondperiod >= 3 Then

                        'five lakhs assumed bonus rate for 5 thru t 3
                        FindCurrentBonusRateMB(75, xPolTerm, xPPT)
                        ' Future bonus at the current rate per thousand for the remaining years;
                        ' MV is left as it was when fewer than three years are paid.
                        secondBonusPV = xSA * BonuscurrentRate * secondperiodPPT / 1000
                        'find the fab rate at the term of the policy
                        FindFABMoneyBack(xSA, xPolTerm)
                        FABMoneyBack = xSA * FABrate / 1000

                        'find the death benifit on the first term 40% of 5 lakhs maturity value(original) from the first table
                        MV = xSA * 0.4 + FABMoneyBack + VBsavedForMaturity + secondBonusPV
                    Else

                        DeathBenfitCurrentBonus = 0

                    End If

                End If
            Else
                'full terms services
            End If

        Else
            ' Any status other than the first mode zeroes every figure, and these zeros are shown
            ' by the loop below.
            vestedbonus = 0
            PaidupValue = 0
            SV = 0
            LV = 0
            MV = 0
            '----------------------------------------------------------------------
            'SPECIAL CASE OF PAIDUP  END
            '----------------------------------------------------------------------
        End If

        ' A maturity case skips straight to the message, zeroes the values and loops once more
        ' with firsttimeonly set so the zeros are written to the boxes.
        Do
            If Not (maturitycase) Then

                ' Results are suppressed only on the first pass when the DOC/FUP periods do not
                ' match.
                If Not (firsttimeonly = False AndAlso FullTermServicesNotDone = True) Then
                    firsttimeonly = False
                    txtVB.Text = vestedbonus
                    txtPV.Text = PaidupValue
                    txtSV.Text = SV
                    txtLV.Text = LV
                    txtMatValue.Text = MV

                End If

                ' Exits at once in the normal case; otherwise shows the DOC/FUP error once, clears
                ' the flag and exits on the next pass.
                Do
                    If Not (FullTermServicesNotDone) Then
                        Exit Sub
                    End If
                    FullTermServicesNotDone = False
                    MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                Loop
            End If

            maturitycase = False
            MsgBox("It is the case of Maturity." & xPol, MsgBoxStyle.Information, m.strCompany)
            PaidupValue = 0
            vestedbonus = 0
            SV = 0
            LV = 0
            MV = 0
            firsttimeonly = True
        Loop While (firsttimeonly)

    End Sub

    'Bima Account I
    Private Sub docalculations805(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String, ByVal xfup As String)
        ' monthlymode defers the premium calculation to a second pass of the loop below, and
        ' firsttimeonly marks an invalid mode so that nothing is computed.
        Dim monthlymode As Boolean = False
        Dim firsttimeonly As Boolean = False
        Dim secondtimeonly As Boolean = False
        Dim EntryAge As Integer
        Dim xComPeriod As Integer = xPolTerm
        EntryAge = EntryAge805

        Dim InstlnoIndex As Integer = 0
        Dim premiumyear As Integer = 0
        Dim mortalityrate As Double = 0
        Dim yearlySV As Double = 0
        Dim mortalitycost As Double = 0
        Dim makeup1 As Double = 0
        Dim LVSV As Double = 0
        Dim yearlyLV As Double = 0
        Dim prevyearLV As Double = 0
        ' The sum assured read from the form is used as the risk amount in each year's mortality
        ' cost.
        Dim DA As Double = Val(txtSA.Text)
        Dim bonusprevyear As Double = 0
        Dim totyearLV As Double = 0
        Dim MV As Double = 0
        Dim CV As Double = 0
        cmbLA179.Text = 0
        ' Holds the annual premium: modal premium times the payments per year.
        Dim premiumpayingterm As Double = 0


        If xmode = "Y" Then
            premiumpayingterm = xModalprm
        ElseIf xmode = "H" Then
            premiumpayingterm = xModalprm * 2
        ElseIf xmode = "Q" Then
            premiumpayingterm = xModalprm * 4
        Else
            monthlymode = (xmode = "M")
            If Not (monthlymode) Then             'neither yearly nor halfyearly nor quarterly nor monthly
                MsgBox("Incorrect mode in bima account I Policy No." & xpol & ".", MsgBoxStyle.Information, m.strCompany)
                firsttimeonly = True
            End If
        End If


        Do
            ' In monthly mode the first pass skips to the end, sets the annual premium to 12 times
            ' the modal one and repeats; an invalid mode falls through to Exit Do without
            ' computing.
            If Not (secondtimeonly = False AndAlso monthlymode = True) Then

                If Not (secondtimeonly = False AndAlso firsttimeonly = True) Then
                    secondtimeonly = False
                    Dim ConnLSM As New OleDbConnection(m.strConnXLDB)
                    If ConnLSM.State = Data.ConnectionState.Open Then
                        ConnLSM.Close()
                    End If
                    ConnLSM.Open()
                    Dim doctot12, fuptot12, yearspremiumpaid As Integer
                    yearspremiumpaid = 0
                    fuptot12 = (Val(Mid(xfup, 4, 4)) * 12) + (Val(Mid(xfup, 1, 2)))
                    doctot12 = Val(Mid(xdoc, 7, 4)) * 12 + Val(Mid(xdoc, 4, 2))
                    yearspremiumpaid = fuptot12 - doctot12
                    ' Whole years paid, e.g. FUP "06/2024" and DOC "15/03/2020" give 51 months, so
                    ' 4.
                    yearspremiumpaid = Int((yearspremiumpaid - (yearspremiumpaid Mod 12)) / 12)         ' number of full years

                    ' Values are computed only from one full year paid up to the full term;
                    ' otherwise the boxes are left unchanged.
                    If yearspremiumpaid >= 1 Then         'start 1 due to math err

                        If yearspremiumpaid <= xPolTerm Then           'check case is not of maturity
                            'start 2 find past years sv
                            Do While InstlnoIndex < yearspremiumpaid
                                InstlnoIndex = InstlnoIndex + 1
                                If InstlnoIndex = 1 Then              '1     brs first year
                                    ' Deduction from the annual premium: 27.5% in year 1, 7.5% in
                                    ' years 2 and 3, and 5% from year 4.
                                    makeup1 = 0.275
                                ElseIf InstlnoIndex = 2 Or InstlnoIndex = 3 Then
                                    makeup1 = 0.075
                                Else
                                    makeup1 = 0.05             'bey year
                                End If
                                ' Attained age for this policy year; when the table has no row for
                                ' it, the mortality rate stays 0.
                                premiumyear = EntryAge + InstlnoIndex - 1
                                mortalityrate = 0
                                Dim CmdLSMmrate As New OleDbCommand("select Mrate from mortrates805806 where age=?", ConnLSM)
                                CmdLSMmrate.Parameters.AddWithValue("age", premiumyear)
                                Dim rdrLSMmrate As OleDbDataReader = CmdLSMmrate.ExecuteReader()

                                rdrLSMmrate.Read()
                                If rdrLSMmrate.HasRows Then
                                    mortalityrate = rdrLSMmrate("Mrate")
                                End If
                                rdrLSMmrate.Close()
                                ' compute present year totsv

                                mortalitycost = (DA + prevyearLV) * mortalityrate / 1000
                                mortalitycost = mortalitycost * 1.14                     '14% mortality loading

                                LVSV = premiumpayingterm - (premiumpayingterm * makeup1) - mortalitycost
                                ' bonusprevyear is never changed from 0 here, so each year's fund
                                ' grows by a flat factor of 1.06.
                                yearlyLV = bonusprevyear + 1.06          ' 6% interest on last years bonus
                                ' Example year 1: premium 12000 less 3300 is 8700; cost (100000 +
                                ' 0) * 2 / 1000 * 1.14 = 228; round((8472 + 0) * 1.06) = 8980,
                                ' which carries into year 2.
                                totyearLV = Math.Round((LVSV + prevyearLV) * yearlyLV)                '+ compund interst on CV

                                prevyearLV = totyearLV
                                CmdLSMmrate.Dispose()
                                CmdLSMmrate = Nothing
                            Loop

                            CV = totyearLV           ' guaranteed cash value after paying so many premia

                            ' 60% of the cash value is shown as the loan value, and anything under
                            ' 1000 becomes 0.
                            yearlySV = Math.Round(CV * 0.6)             '60%of guaranteed cash value
                            If yearlySV < 1000 Then
                                yearlySV = 0
                            End If

                            'compute for full years
                            InstlnoIndex = 0
                            prevyearLV = 0
                            ' Repeats the same yearly build-up from zero over the full term to get
                            ' the projected maturity value.
                            Do While InstlnoIndex < xComPeriod
                                InstlnoIndex = InstlnoIndex + 1
                                If InstlnoIndex = 1 Then              '1     brs first year
                                    makeup1 = 0.275
                                ElseIf InstlnoIndex = 2 Or InstlnoIndex = 3 Then
                                    makeup1 = 0.075
                                Else
                                    makeup1 = 0.05                'bey year
                                End If
                                premiumyear = EntryAge + InstlnoIndex - 1
                                mortalityrate = 0
                                Dim CmdLSMmrate As New OleDbCommand("select Mrate from mortrates805806 where age=?", ConnLSM)
                                CmdLSMmrate.Parameters.AddWithValue("age", premiumyear)
                                Dim rdrLSMmrate As OleDbDataReader = CmdLSMmrate.ExecuteReader()
                                rdrLSMmrate.Read()
                                If rdrLSMmrate.HasRows Then
                                    mortalityrate = rdrLSMmrate("Mrate")
                                End If
                                rdrLSMmrate.Close()

                                ' compute present year totsv

                                mortalitycost = (DA + prevyearLV) * mortalityrate / 1000
                                mortalitycost = mortalitycost * 1.14                     '14% mortality loading

                                LVSV = premiumpayingterm - (premiumpayingterm * makeup1) - mortalitycost
                                yearlyLV = bonusprevyear + 1.06          ' 6% interest on last years bonus
                                totyearLV = Math.Round((LVSV + prevyearLV) * yearlyLV)                '+ compund interst on CV

                                prevyearLV = totyearLV
                                CmdLSMmrate.Dispose()
                                CmdLSMmrate = Nothing
                            Loop

                            MV = totyearLV
                            txtSV.Text = CV
                            txtLV.Text = yearlySV
                            txtMatValue.Text = MV

                            ConnLSM.Close()
                            ConnLSM.Dispose()
                            ConnLSM = Nothing
                        End If
                    End If
                    ' Disposes the connection on paths where it was not already released above.
                    If ConnLSM IsNot Nothing Then
                        ConnLSM.Dispose()
                    End If
                End If
                firsttimeonly = False
                Exit Do
            End If
            monthlymode = False
            premiumpayingterm = xModalprm * 12             'annual prm
            secondtimeonly = True
        Loop While (secondtimeonly)

    End Sub

    'Table 66 Jeevan Vridhi
    Private Sub docalculations808(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String)
        Dim EntryAge As Integer
        EntryAge = EntryAge805
        Dim AssuRate As Double = 0
        Dim simpleInt As Double = 0
        Dim Basicprm As Double = xModalprm

        ' Only single-premium policies are valued; any other mode just shows a message.
        If xmode = "S" Then
            Dim ConnLSM As New OleDbConnection(m.strConnXLDB)
            If ConnLSM.State = Data.ConnectionState.Open Then
                ConnLSM.Close()
            End If
            ConnLSM.Open()
            Dim CmdLSMmrate As New OleDbCommand("select gmrate from gmrate808 where age=?", ConnLSM)
            CmdLSMmrate.Parameters.AddWithValue("age", EntryAge)
            Dim rdrLSMmrate As OleDbDataReader = CmdLSMmrate.ExecuteReader()

            rdrLSMmrate.Read()
            If rdrLSMmrate.HasRows Then
                ' When no row matches the entry age, AssuRate stays 0 and the death benefit is
                ' just the premium.
                AssuRate = rdrLSMmrate("gMrate")
            End If
            CmdLSMmrate.Dispose()
            CmdLSMmrate = Nothing
            ConnLSM.Close()
            ConnLSM.Dispose()
            ConnLSM = Nothing
            Dim deathbenfit As Double
            Dim morbon As Double
            deathbenfit = (AssuRate * Basicprm / 1000)
            ' simpleInt is 0, so this equals Basicprm.
            morbon = Basicprm * ((1 + simpleInt) ^ 10)
            ' Example: premium 50000 and rate 1200 give 60000 + 50000 = 110000; SV is 99000 and LV
            ' is 69300.
            deathbenfit = Math.Round(deathbenfit + morbon)
            'compute surrender & loan values
            Dim Survalue As Double
            Dim lvstd As Double

            Survalue = deathbenfit * 0.9
            lvstd = Survalue * 0.7
            txtSV.Text = Survalue
            txtLV.Text = lvstd
            txtMatValue.Text = deathbenfit

        Else
            MsgBox("Incorrect mode in Jeevan Vridhi:  Policy No." & xpol & ".", MsgBoxStyle.Information, m.strCompany)

        End If


    End Sub
    'Table UIC
    Private Sub docalculations809(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String, ByVal xsa As Double)
        Dim EntryAge As Integer
        EntryAge = EntryAge805
        Dim AssuRate As Double = 0
        Dim simpleInt As Double = 0
        Dim Basicprm As Double = xModalprm

        If xmode = "S" Then
            Dim ConnLSM As New OleDbConnection(m.strConnXLDB)
            If ConnLSM.State = Data.ConnectionState.Open Then
                ConnLSM.Close()
            End If
            ConnLSM.Open()
            Dim CmdLSMmrate As New OleDbCommand("select rate from tprates809 where age=?", ConnLSM)
            CmdLSMmrate.Parameters.AddWithValue("age", EntryAge)
            Dim rdrLSMmrate As OleDbDataReader = CmdLSMmrate.ExecuteReader()

            rdrLSMmrate.Read()
            If rdrLSMmrate.HasRows Then
                AssuRate = rdrLSMmrate("rate")
            End If
            CmdLSMmrate.Dispose()
            CmdLSMmrate = Nothing
            ConnLSM.Close()
            ConnLSM.Dispose()
            ConnLSM = Nothing
            Dim deathbenfit As Double
            Dim morbon As Double
            deathbenfit = xsa
            morbon = Basicprm * ((1 + simpleInt) ^ 10)
            ' Death benefit is sum assured plus the premium, since simpleInt is 0, e.g. 100000 +
            ' 10000 = 110000.
            deathbenfit = Math.Round(deathbenfit + morbon)
            'compute surrender & loan values
            Dim Survalue As Double
            Dim lvstd As Double

            ' Surrender value here is 90% of the premium and the loan value 70% of that, e.g.
            ' 10000 gives 9000 and 6300.
            Survalue = Basicprm * 0.9
            lvstd = Survalue * 0.7
            txtSV.Text = Survalue
            txtLV.Text = lvstd
            txtMatValue.Text = deathbenfit

        Else
            MsgBox("Incorrect mode in Jeevan Vridhi:  Policy No." & xpol & ".", MsgBoxStyle.Information, m.strCompany)

        End If


    End Sub


End Class
