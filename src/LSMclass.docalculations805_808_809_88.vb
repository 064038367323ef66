' Projects maturity values for several endowment plans and stores them in the shared field MV; the
' bonus-based path also sets SV, LV and VestedBonus. Premiums, terms and dates come in as
' arguments, and rates are read from tables reached through the OleDb connection string
' u.strConnXLDB. Three of the routines ask the user for a projected rate with InputBox and return
' without changing MV if the entry is out of range. EntryAge805 must be set before
' docalculations805 or docalculations808 runs, because it picks the age row in the rate tables.
' docalculations88 relies on its helpers, FindCurrentBonusRate and FindFAB among them, to fill the
' shared rate fields it reads straight after each call.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Math
Imports Perfect_Agent_Plus.Module1
Partial Public Class LSMclass

#Region "Endowment 805"
    ''' <summary>
    ''' Builds a fund balance year by year. Each year the annual premium, less an allocation charge,
    ''' less a mortality charge, is added to the balance and the sum grows at 1.06 plus the chosen
    ''' rate. The first pass stops at the completed policy years; the second pass starts again from
    ''' zero and runs the full term, and its result becomes MV.
    ''' </summary>
    Public Shared Sub docalculations805(ByVal xSA As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String, ByVal xfup As String)
        'calculate maturity value when there is no loan on policy 
        Dim xmv As Double
        Dim xpreodicHekta As Double
        Dim xBA1 As Double
        Dim yrs As Integer = xPolTerm
        Dim yrs1 As Integer
        Dim sa As Double
        Dim BA1 As Double = 0
        Dim xperiodicage As Double = 0
        Dim xl As Double = Val(xSA)
        Dim xjeevan_utsav As Double
        Dim xMortrate As Double
        Dim xmortassume As Double
        Dim xassumption As Integer
        Dim n As Integer
        Dim xrate As Double
        Dim xsv As Double
        Dim n1 As Integer
        Dim yrs2 As Integer
        Dim xperiodicage1 As Double
        Dim xMortrate1 As Double
        Dim xmortassume1 As Double
        Dim xBA2 As Double
        Dim xTotalMv As Double
        ' The entry age is the first age looked up; it rises by one each policy year.
        xassumption = EntryAge805

        xjeevan_utsav = Val(InputBox("Please enter projected Additional Interest of Bima Account I in the range of 1 to 4.", "", ))
        ' Val turns any non-numeric entry into 0, so anything other than a whole 1 to 4 skips the
        ' calculation and leaves MV unchanged.
        If xjeevan_utsav = 1 Or xjeevan_utsav = 2 Or xjeevan_utsav = 3 Or xjeevan_utsav = 4 Then
            xrate = xjeevan_utsav / 100
            ' Converts the modal premium to an annual amount; for example, quarterly 2500 gives
            ' 10000. An unknown mode leaves before any connection is opened.
            Select Case xmode
                Case "Y"
                    xpreodicHekta = xModalprm
                Case "H"
                    xpreodicHekta = xModalprm * 2
                Case "Q"
                    xpreodicHekta = xModalprm * 4
                Case "M"
                    xpreodicHekta = xModalprm * 12
                Case Else
                    Exit Sub
            End Select
            Dim cnt1 As New OleDbConnection(u.strConnXLDB)
            If cnt1.State = ConnectionState.Open Then cnt1.Close()
            cnt1.Open()
            Dim cmd1 As OleDbCommand
            Dim back1 As OleDbDataReader
            Dim cmd2 As OleDbCommand
            Dim back2 As OleDbDataReader
            Dim curr_yr As Integer
            Dim curr_yr1 As Integer
            ' Reads the start date as dd/mm/yyyy and the xfup value as mm/yyyy, and turns each
            ' into a month count; the difference is the number of months paid.
            curr_yr = Fix(Val(Mid(xfup, 4, 4)) * 12 + Val(Mid(xfup, 1, 2))) - Fix(Val(Mid(xdoc, 7, 4)) * 12 + Val(Mid(xdoc, 4, 2)))
            ' Keeps only whole years; for example, 66 months gives 5.
            curr_yr1 = Fix(Int((curr_yr - (curr_yr Mod 12)) / 12))
            ' Returns before any projection if less than one year has been paid or the paid years
            ' go past the term, so MV keeps its earlier value.
            If curr_yr1 < 1 Or curr_yr1 > xPolTerm Then
                cnt1.Close()
                cnt1.Dispose()
                Exit Sub
            End If

            While n < curr_yr1
                n = n + 1
                ' The allocation charge is 27.5% in year 1, 7.5% in years 2 and 3, and 5% from
                ' year 4 on.
                If n = 1 Then
                    xperiodicage = 0.275
                ElseIf n = 2 Or n = 3 Then
                    xperiodicage = 0.075
                Else
                    xperiodicage = 0.05
                End If
                yrs1 = xassumption + n - 1
                xMortrate = 0
                cmd1 = New OleDbCommand("select Mrate from mortrates805806 where age=" & yrs1, cnt1)
                back1 = cmd1.ExecuteReader()
                back1.Read()

                ' If no row matches the age, the rate stays 0 and that year carries no mortality
                ' charge.
                If back1.HasRows Then
                    ' Filling in mort rate table
                    xMortrate = back1("Mrate")
                End If
                ' The mortality charge is applied to the sum assured plus the balance so far, at
                ' the per-thousand rate, times 1.14; for example, (100000 + 0) × 2 / 1000 × 1.14 =
                ' 228.
                xmortassume = (((xl + BA1) * (xMortrate) / 1000)) * 1.14
                xBA1 = (xpreodicHekta - (xpreodicHekta * xperiodicage)) - (xmortassume)
                Dim xroc As Double
                xroc = xrate + 1.06
                ' Worked year 1: an annual premium of 10000 less 2750 less 228 gives 7022, and at
                ' a chosen rate of 2% this becomes Round(7022 × 1.08) = 7584. Math.Round rounds a
                ' midpoint to the even number.
                sa = Round((xBA1 + BA1) * xroc, 0)
                BA1 = sa
                back1.Close()
                cmd1.Dispose()

            End While
            xmv = sa
            xsv = Round(xmv * 0.6, 0)
            If xsv < 1000 Then xsv = 0

            ' BA1 is reset, so this full-term pass starts from a zero balance.
            BA1 = 0
            ' The second pass uses the same rules as the first but runs the whole policy term, so
            ' it projects the value at maturity.
            n1 = 0
            While n1 < yrs
                n1 = n1 + 1
                If n1 = 1 Then
                    xperiodicage1 = 0.275
                ElseIf n1 = 2 Or n1 = 3 Then
                    xperiodicage1 = 0.075
                Else
                    xperiodicage1 = 0.05
                End If
                yrs2 = xassumption + n1 - 1
                xMortrate1 = 0
                cmd2 = New OleDbCommand("select Mrate from mortrates805806 where age=" & yrs2, cnt1)
                back2 = cmd2.ExecuteReader()
                back2.Read()

                If back2.HasRows Then
                    xMortrate1 = back2("Mrate")
                End If
                xmortassume1 = (((xl + BA1) * (xMortrate1) / 1000)) * 1.14
                xBA2 = (xpreodicHekta - (xpreodicHekta * xperiodicage1)) - (xmortassume1)
                Dim xroc1 As Double
                xroc1 = xrate + 1.06
                sa = Round((xBA2 + BA1) * xroc1, 0)
                BA1 = sa
                back2.Close()
                cmd2.Dispose()

            End While
            xTotalMv = sa
            ' Only the full-term result is published; the balance and the 60% figure from the
            ' first pass stay local.
            MV = xTotalMv

            cnt1.Close()
            cnt1.Dispose()
        Else
        End If

    End Sub
#End Region


#Region "Endowment 808 Jeevan Vridhi"
    ''' <summary>
    ''' Works only for mode "S": the premium grows for ten years at the chosen rate, and a
    ''' per-thousand amount from gmrate808 for the entry age is added to it.
    ''' </summary>
    Public Shared Sub docalculations808(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String)
        'calculate maturity value when there is no loan on policy 
        Dim xjeevan_utsav As Double
        Dim xrate As Double
        Dim TotalMaturityValue As Double
        Dim XCalPeriod As Double
        Dim vbSavedForMaturity As Double
        Dim SAPayable As Double
        Dim xMrate As Double = 0
        Dim XX As Integer = EntryAge805

        xjeevan_utsav = Val(InputBox("Please enter projected Loyalty Addition of Jeevan Vridhi in the range  of 1 to 3.", "", ))
        ' Any entry other than 1, 2 or 3 shows a message and leaves MV unchanged.
        If xjeevan_utsav <> 1 And xjeevan_utsav <> 2 And xjeevan_utsav <> 3 Then
            MsgBox("Loyalty Addition is high:" & xpol & ".", vbInformation, u.strCompany)
        Else
            xrate = xjeevan_utsav / 100
            SAPayable = xModalprm

            If xmode = "S" Then
                Dim cmd1 As OleDbCommand
                Dim cnt1 As New OleDbConnection(u.strConnXLDB)
                If cnt1.State = ConnectionState.Open Then cnt1.Close()
                cnt1.Open()
                Dim backup1 As OleDbDataReader
                Dim YYY As String
                ' The age is joined into the SQL text; if no row matches, the rate stays 0.
                YYY = "select gmrate from gmrate808 where age=" & XX
                cmd1 = New OleDbCommand(YYY, cnt1)
                backup1 = cmd1.ExecuteReader()
                backup1.Read()
                If backup1.HasRows Then
                    xMrate = backup1("gMrate")
                End If
                cmd1.Dispose()
                cmd1 = Nothing
                cnt1.Close()
                cnt1.Dispose()
                cnt1 = Nothing
                vbSavedForMaturity = xMrate * SAPayable / 1000
                XCalPeriod = SAPayable * ((1 + xrate) ^ 10)
                ' Example: a premium of 100000 at 2% gives 100000 × 1.02^10 ≈ 121899.44, and a
                ' rate of 50 adds 5000, so MV = 126899.
                TotalMaturityValue = Round(vbSavedForMaturity + XCalPeriod, 0)

                Dim LV As Double
                LV = TotalMaturityValue * 0.9
                Dim SV As Double
                SV = LV * 0.7
                MV = TotalMaturityValue

            Else
                MsgBox("Incorrect mode in Jeevan Vridhi:  Policy No." & xpol & ".", vbInformation, u.strCompany)
            End If
        End If


    End Sub
#End Region


#Region "Endowment 809 Jeevan Vaibhav"
    ''' <summary>
    ''' Works only for mode "S": MV is the sum assured passed in plus the premium grown for ten
    ''' years at the chosen rate of 1 to 3 percent.
    ''' </summary>
    Public Shared Sub docalculations809(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String, ByVal xsa As Double)
        'calculate maturity value when there is no loan on policy 
        Dim xjeevan_utsav As Double
        Dim xrate As Double
        Dim TotalMaturityValue As Double
        Dim XCalPeriod As Double
        Dim SAPayable As Double
        Dim xMrate As Double = 0
        Dim EntryAge809 As Integer
        Dim XX As Integer = EntryAge809

        xjeevan_utsav = Val(InputBox("Please enter projected Loyalty Addition of Jeevan Vaibhav in the range  of 1 to 3.", "", ))
        If xjeevan_utsav <> 1 And xjeevan_utsav <> 2 And xjeevan_utsav <> 3 Then
            MsgBox("Loyalty Addition is high:" & xpol & ".", vbInformation, u.strCompany)
            Exit Sub
        Else
            xrate = xjeevan_utsav / 100
            SAPayable = xModalprm

            If xmode = "S" Then
                Dim cmd1 As OleDbCommand
                Dim cnt1 As New OleDbConnection(u.strConnXLDB)
                Dim backup1 As OleDbDataReader
                Dim YYY As String
                If cnt1.State = ConnectionState.Open Then cnt1.Close()
                cnt1.Open()

                YYY = "select rate from tprates809 where age=" & XX
                cmd1 = New OleDbCommand(YYY, cnt1)
                backup1 = cmd1.ExecuteReader()
                backup1.Read()
                If backup1.HasRows Then
                    xMrate = backup1("rate")
                End If
                cmd1.Dispose()
                cmd1 = Nothing
                cnt1.Close()
                cnt1.Dispose()
                cnt1 = Nothing


                TotalMaturityValue = xsa
                XCalPeriod = SAPayable * ((1 + xrate) ^ 10)
                ' Example: a sum assured of 200000 and a premium of 100000 at 3% give 200000 +
                ' 134391.64, which rounds to 334392.
                TotalMaturityValue = Round(TotalMaturityValue + XCalPeriod, 0)
                Dim LV As Double
                LV = SAPayable * 0.9
                Dim SV As Double
                SV = LV * 0.7
                MV = TotalMaturityValue

            Else
                MsgBox("Incorrect mode in Jeevan Vridhi:  Policy No." & xpol & ".", vbInformation, u.strCompany)
            End If
        End If


    End Sub
#End Region


    ''' <summary>
    ''' Works out the paid-up value, surrender and loan values and the maturity value of a
    ''' bonus-earning policy. The date arguments use the same layouts as in docalculations805:
    ''' dd/mm/yyyy for the start and mm/yyyy for xFUP.
    ''' </summary>
    Public Shared Sub docalculations88(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim AddBonus As Double = 0  'intializing
        Dim SavedForNextYr As Boolean = False
        Dim SavedForMaturity As Boolean = False
        Dim OddDuration As Boolean = False
        Dim terminationValue As Boolean = False
        Dim done1 As Boolean = False
        Dim xvbn As Double = 0

        ' A start month of April or later picks "A"; January to March picks "J". The result is
        ' passed to the bonus lookup.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

        ' Only these six status codes get values; any other status zeros every output and returns.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            'No Earlier Vested Bonus 
            VestedBonus = 0
            AddBonus = 0
            SV = 0
            LV = 0
            MV = 0
            Exit Sub
        End If
        ' Drops a leading zero, so "088" becomes "88".
        If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)


        CalBonusFromTable03(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
        ' Keeps the vested bonus as it stood after the table lookup, because later branches may
        ' set VestedBonus to zero.
        VBsavedForMaturity = VestedBonus       'total vbs recd. or not

        Dim xmbr As Integer = 0
        Dim xValuationPeriod As Integer
        Dim idur As Integer
        Dim xBonusToMaturity As Double
        Dim xFAB As Double
        Dim xFUPmm As Integer

        xFUPmm = CInt(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
        Select Case xMode
            Case "Y"
                xmbr = 12
            Case "H"
                xmbr = 6
            Case "Q"
                xmbr = 3
            Case "M"
                xmbr = 1
        End Select
        ' The months paid must be a whole number of instalments; otherwise none of the values
        ' below are computed and MV is not touched.
        OddDuration = Not ((xFUPmm - DOCmm) Mod xmbr = 0)
        If OddDuration = False Then
            'calculate maturity value when there is no loan on policy 

            If (xFUPmm - DOCmm) >= 36 Then
                ' Sum assured times instalments paid over instalments payable. For example, yearly
                ' mode with 60 months paid and a premium term of 20 gives 5/20 of the sum assured,
                ' so 100000 becomes 25000 before the vested bonus is added.
                AddBonus = CInt((((xFUPmm - DOCmm) / xmbr) * xSA) / ((xPPT * 12) / xmbr))
                AddBonus = AddBonus + VestedBonus

                'For Duration in Months
                Dim xDOCmm As Integer = 0
                xDOCmm = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                DURATIONmm = (xDOCmm) - (DOCmm)
                ' If today's day of the month is before the start day, the current month is not
                ' counted.
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                ' Rounds the duration to half years: 4 to 8 extra months add 0.5 and 9 to 11 add
                ' 1, so 64 months gives 5.5 and 70 months gives 6.
                If DurationInMonths > 3 And DurationInMonths < 9 Then DurationInYrs = DurationInYrs + 0.5
                If DurationInMonths > 8 Then DurationInYrs = DurationInYrs + 1
                'For SVrate
                terminationValue = DurationInYrs >= xPolTerm
                ' When the rounded duration has reached the term, no surrender or loan value is
                ' set here, and the loop below zeroes the outputs.
                If terminationValue = False Then
                    If DurationInYrs >= 3 Then
                        Call FindSVrate(xPolTerm, DurationInYrs)
                        SV = AddBonus * SVrate / 100
                        LV = SV * 0.9
                        ' Rounds the loan value down to a multiple of 250; a surrender value of
                        ' 12345 gives 11110.5 and then 11000.
                        LV = LV - LV Mod 250
                    Else
                        AddBonus = 0
                        VestedBonus = 0
                        SV = 0
                        LV = 0
                    End If
                End If

            Else
                AddBonus = 0
                VestedBonus = 0
                SV = 0
                LV = 0
            End If

            If terminationValue = False Then
                idur = xFUPmm - DOCmm
                idur = (idur - (idur Mod 12))
                idur = idur / 12
                ' The projection years are the term minus the completed years paid up to xFUP.
                xValuationPeriod = xPolTerm - idur
                xvbn = 0
                Dim xToday As Date = Today
                ' This month count uses only the current year; xFUP is compared against it less
                ' six months.
                Dim xTodayMths As Integer = xToday.Year * 12
                If idur >= 3 Then
                    SavedForMaturity = xFUPmm < xTodayMths - 6
                Else
                    SavedForNextYr = xFUPmm < xTodayMths - 6
                End If
                If SavedForNextYr = False Then
                    If SavedForMaturity = False Then
                        FindCurrentBonusRate(88, xPolTerm, xPPT)
                        ' The bonus projected to maturity is the sum assured times the
                        ' per-thousand rate times the remaining years; 100000 at 40 for 10 years
                        ' gives 40000.
                        xBonusToMaturity = xSA * BonuscurrentRate * xValuationPeriod / 1000
                        FindFAB(xSA, xPolTerm)
                        xFAB = xSA * FABrate / 1000
                        ' The projected maturity value adds the sum assured, the final additional
                        ' bonus, the vested bonus and the projected bonus.
                        xvbn = xSA + xFAB + VBsavedForMaturity + xBonusToMaturity
                    End If
                End If
            End If

        End If

        ' Chooses what goes into MV. By default it gets the projected value. If the policy is
        ' saved for maturity, MV gets the paid-up value AddBonus. If it is saved for next year, MV
        ' gets 0. When the termination value applies, all outputs are zeroed and MV gets 0. If the
        ' duration is odd, MV is left as it was. Each path sets done1 to go round once more and
        ' then leaves through Exit Sub.
        Do
            If SavedForNextYr = False Then
                Do
                    If SavedForMaturity = False Then
                        Do
                            If terminationValue = False Then
                                If done1 = True OrElse OddDuration = False Then
                                    done1 = False
                                    MV = xvbn
                                End If
                                Do
                                    ' The first time through, an odd duration only clears the
                                    ' flag; the next pass exits without changing MV.
                                    If OddDuration = False Then Exit Sub
                                    OddDuration = False
                                Loop
                            End If

                            terminationValue = False
                            AddBonus = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                            MV = 0
                            done1 = True
                        Loop While done1
                    End If

                    SavedForMaturity = False
                    xvbn = AddBonus
                    done1 = True
                Loop While done1
            End If

            SavedForNextYr = False
            xvbn = 0
            done1 = True
        Loop While done1
    End Sub


    ''' <summary>
    ''' Plans 2, 5 and 8 get a fixed rate of "70"; VB turns it to a number when the rate is used.
    ''' Other plans take their rate from m.Bonus2013. docalculations88 passes 88, so it takes the
    ''' second path.
    ''' </summary>
    Public Shared Sub FindCurrentBonusRate(ByVal xPlan, ByVal xpolterm, ByVal xppt)
        If Val(xPlan) <> 2 And Val(xPlan) <> 5 And Val(xPlan) <> 8 Then
            BonuscurrentRate = m.Bonus2013(xpolterm, xPlan)
        Else
            BonuscurrentRate = "70"
        End If

    End Sub

    Public Shared Sub FindCurrentBonusRateMB(ByVal xPlan, ByVal xpolterm, ByVal xppt)

        Dim strQ As String
        Dim back1 As OleDbDataReader

        ' Val strips leading zeros, so "088" is matched as plan "88".
        Dim q As String = Val(xPlan)
        xPlan = (q.ToString)


        ' OleDb binds the ? markers by position, so the parameters must be added in this order;
        ' their names are only labels.
        strQ = "select BonusRate from bonus_sach_rates2007 where plan=?"
        strQ = strQ & " and "
        strQ = strQ & " minpolterm <= ? and maxpolterm >= ?"
        Dim cnt1 As New OleDbConnection(u.strConnXLDB)

        If cnt1.State = ConnectionState.Closed Then cnt1.Open()
        Dim cmd1 As New OleDbCommand(strQ, cnt1)
        cmd1.Parameters.AddWithValue("@plan", CStr(xPlan))
        cmd1.Parameters.AddWithValue("@minpolterm", Val(xpolterm))
        cmd1.Parameters.AddWithValue("@maxpolterm", Val(xpolterm))
        back1 = cmd1.ExecuteReader()
        back1.Read()

        ' Only the first matching row is read; if none match, the rate is 0.
        If Not back1.HasRows Then
            BonuscurrentRate = 0
        Else
            BonuscurrentRate = back1("BonusRate")
        End If
        cnt1.Close()

    End Sub

    ''' <summary>
    ''' Sets FABrate to the per-thousand final additional bonus for the band that holds the sum
    ''' assured at this exact term; docalculations88 multiplies it by the sum assured / 1000.
    ''' </summary>
    Public Shared Sub FindFAB(ByVal xSA, ByVal xPolTerm)

        Dim xcmd1 As OleDbCommand
        Dim cnt1 As OleDbConnection
        Dim back1 As OleDbDataReader
        Dim strQ As String
        ' A row matches when its safrom to sato range holds the sum assured, ends included, and
        ' its polterm equals the term.
        strQ = "select FAB from FAB_sach_2007 WHERE safrom <= ? AND sato >= ?"
        strQ = strQ & " and polterm = ?"
        cnt1 = New OleDbConnection(u.strConnXLDB)

        If cnt1.State = ConnectionState.Closed Then cnt1.Open()
        xcmd1 = New OleDbCommand(strQ, cnt1)
        xcmd1.Parameters.AddWithValue("@safrom", Val(xSA))
        xcmd1.Parameters.AddWithValue("@sato", Val(xSA))
        xcmd1.Parameters.AddWithValue("@polterm", Val(xPolTerm))
        back1 = xcmd1.ExecuteReader()
        back1.Read()
        ' If no band matches, FABrate is 0, so the maturity value gets no final additional bonus.
        If Not back1.HasRows Then
            FABrate = 0
        Else
            FABrate = back1("FAB")

        End If
        xcmd1.Dispose()
        xcmd1 = Nothing
        cnt1.Close()
        cnt1.Dispose()
        cnt1 = Nothing
    End Sub
End Class
