' Builds year-by-year cash-flow figures for a presentation from one row of the inputtoPresentation
' table, chosen by psrno1, psrno2 and csrno. GSF_ENDOW814 reads that row once and then walks the
' policy years. For each year it fills the form's shared fields with premiums, bonuses, surrender
' and loan values, risk covers and tax saving, then passes the year to WriteLineInCashFlowEND, and
' it finishes with CommonMatRoutine. Several fields carry over from one year to the next, so the
' order of steps inside the loop matters. GSF_ENDOW189 reads the same row but writes fixed rows to
' CashFlowSheet, and the two small functions look up surrender percentages in PlanDB.
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_ENDOW814(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)


        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        Dim con As OleDb.OleDbConnection
        Dim strsql As String


        Dim xPremRTP As Double
        Dim modewise As Integer

        Dim xpremforprojectaccval As Double
        Dim svofpremiums, SVofBonuses, premiums, bonuses As Double
        Dim sbMatValue As Double

        ' The three positional parameters fill the ? marks in order, and a null psrno becomes an
        ' empty string. Only the first matching row is read.
        strsql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        con = New OleDb.OleDbConnection(m.strConnXLDB)


        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        cmd = New OleDb.OleDbCommand(strsql, con)
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@csrno", csrno)

        dr = cmd.ExecuteReader

        dr.Read()

        PoltermCtr = 0

        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        xPlanCode = dr("plancode")
        xPolterm = dr("PolicyTerm")
        xPrmTerm = dr("PremiumTerm")
        xSOcount = dr("SettlementOptionNumber")



        ' One pass is made per policy year, with PoltermCtr running from 1 to PolicyTerm.
        Do While PoltermCtr < dr("Policyterm")
            IfFABincluded = dr("FABincludedBIT")

            PoltermCtr = PoltermCtr + 1
            xcsrno = dr("CSRNo")
            xpsrno1 = dr("psrno1")
            xpsrno2 = dr("psrno2")
            xAge = dr("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC are read as the start year, so DOC must hold the year at
            ' that position.
            xYear = Val(Mid(dr("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = dr("BaseSumAssured")
            xsaMultiplier = 1

            xbonusRate = dr("ProjectedBonusRate")
            ' Bonus builds up with the year; for example, a rate of 40 on a sum assured of 100000
            ' in year 5 gives 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            ' The first FindFABrate call comes in year 15. Before that, FABrate keeps the 0 set
            ' before the loop, and xFABrate is overwritten from FABrate just below in either case.
            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If

            If IfFABincluded = "N" Then
                FABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = 0
            xCIRsa = 0

            XMode = dr("PremiumMode")
            'modewise is used to devide premiums to get modal factor value
            modewise = 0
            ' This must run before xPremRTP is worked out, because modewise is the divisor there.
            If Mid(XMode, 1, 1) = "Y" Then
                modewise = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                modewise = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                modewise = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                modewise = 12
            End If

            ' xaccsa still holds last year's value at this point. So in the first year past age 70
            ' this is the rider premium to remove, for example 100000/1000/1 = 100 yearly, and in
            ' later years it is 0.
            xPremRTP = xaccsa / 1000 / modewise


            If xAge <= 70 Then
                xaccsa = dr("AccSumAssured")

            Else
                xaccsa = 0
            End If

            xpremforprojectaccval = 0

            ' Past 70 the modal premium is carried over from the previous year less xPremRTP
            ' rather than re-read from the row.
            If xAge > 70 Then

                xModalPremium = xModalPremium - xPremRTP
                xAnnualisedPremium = Math.Round(xModalPremium * modewise)

            ElseIf Mid(XMode, 1, 1) = "Y" Then

                xModalPremium = dr("BaseYlyPremium") + dr("AccYlyPremium") + dr("TRYlyPremium") + dr("CIRYlyPremium") + dr("cirPWBYlyPremium") + dr("ageExtraYlyamount")
                xpremforprojectaccval = dr("BaseYlyPremium")
                xAnnualisedPremium = xModalPremium
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xModalPremium = dr("BaseHlyPremium") + dr("AccHlyPremium") + dr("TRHlyPremium") + dr("CIRHlyPremium") + dr("cirPWBHlyPremium") + dr("ageExtraHlyamount")
                xpremforprojectaccval = dr("BaseHlyPremium") * 2
                xAnnualisedPremium = xModalPremium * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xModalPremium = dr("BaseQlyPremium") + dr("AccQlyPremium") + dr("TRQlyPremium") + dr("CIRQlyPremium") + dr("cirPWBQlyPremium") + dr("ageExtraQlyamount")
                xpremforprojectaccval = dr("BaseqlyPremium") * 4
                xAnnualisedPremium = xModalPremium * 4
            ElseIf Mid(XMode, 1, 5) = "M-ORD" Then
                xModalPremium = dr("BaseMlyORDPremium") + dr("AccMlyORDPremium") + dr("TRMlyORDPremium") + dr("CIRMlyORDPremium") + dr("cirPWBMlyORDPremium") + dr("ageExtraMlyamount")
                xAnnualisedPremium = xModalPremium * 12
            ElseIf Mid(XMode, 1, 1) = "M" Then
                xModalPremium = dr("BaseMlyECSPremium") + dr("AccMlyECSPremium") + dr("TRMlyECSPremium") + dr("CIRMlyECSPremium") + dr("cirPWBMlyECSPremium") + dr("ageExtraMlyECSamount")
                xpremforprojectaccval = dr("BasemlyecsPremium") * 12
                xAnnualisedPremium = xModalPremium * 12
            End If

            sbMatValue = 0
            ' For terms of 9 or less xSV is not reset here and keeps whatever value it already
            ' had.
            If dr("Policyterm") > 9 Then

                If Not (PoltermCtr = 1 Or PoltermCtr = 2) Then
                    'Get Surrender Benefit
                    sbMatValue = ((PoltermCtr - 1) / dr("PolicyTerm")) * xSA
                    ' For SA 100000, term 20, year 5 and bonus rate 40, this gives 4/20*100000 +
                    ' 40*100000*4/1000 = 36000, then scaled by svfactor percent after
                    ' FindSVFactorEND.
                    sbMatValue = sbMatValue + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)
                    xSBMat = sbMatValue
                    FindSVFactorEND(PoltermCtr - 1, dr("PolicyTerm"))

                    xSV = Math.Round(sbMatValue * svfactor / 100)
                Else
                    xSV = 0
                End If
            End If

            ' These percentages are looked up for the current year and term.
            svofpremiums = GetSVofPremiums(dr("policyterm"), PoltermCtr)

            SVofBonuses = Getsvofbonuses(dr("Policyterm"), PoltermCtr)

            premiums = Math.Round(xpremforprojectaccval * PoltermCtr * svofpremiums / 100)
            bonuses = Math.Round((xpremforprojectaccval * PoltermCtr * svofpremiums) / 100 + ((xBonusAmount * SVofBonuses / 100)))

            'the below statement is used because My XL has ROUNDOFF Function
            If bonuses > xSV Then
                ' The larger of the two surrender values is kept.
                xSV = bonuses
            End If

            xHigherSV = xSV
            If PoltermCtr < 4 Then
                xHigherSV = 0
            End If
            ' No surrender or loan value is shown in the first three years.
            If PoltermCtr <= 3 Then
                xSV = 0
                xLoan = 0
            ElseIf dr("policyterm") < 24 Then
                ' The loan share falls with term: 90% below 24 years, 80% for 24 to 27, and 70%
                ' for 28 and above.
                xLoan = xHigherSV * 0.9
            ElseIf dr("Policyterm") > 23 And dr("policyterm") < 28 Then
                xLoan = xHigherSV * 0.8
            ElseIf dr("Policyterm") > 27 And dr("policyterm") < 32 Then
                xLoan = xHigherSV * 0.7
            ElseIf dr("Policyterm") > 31 Then
                xLoan = xHigherSV * 0.7
            End If

            ' The loan is rounded down to a multiple of 250; for example, 11110.5 Mod 250 = 110.5
            ' leaves 11000.
            xLoan = xLoan - (xLoan Mod 250)

            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover
            ' Under 18, no accident sum is added to the cover.
            If xAge < 18 Then
                xAccidentRiskCover = xNaturalRiskCover
            End If

            Dim xtaxableAmt1 As Double
            Dim taxslabsavedamount As Double

            xtaxableAmt1 = m.TaxSlabSaved

            taxslabsavedamount = 0
            ' Year 1 is scaled by 1.03625 and later years by 1.018125. For example, 120000 in year
            ' 2 becomes 122175.
            If PoltermCtr > 1 Then
                If xAnnualisedPremium > 0 Then
                    xAnnualisedPremium = Math.Round(xAnnualisedPremium * 1.018125)

                End If

            ElseIf xAnnualisedPremium > 0 Then

                xAnnualisedPremium = Math.Round(xAnnualisedPremium * 1.03625)


            End If

            ' Only up to 100000 counts for tax. At a TaxSlabSaved of 30 that gives 30000 saved,
            ' leaving 92175 as the net premium.
            taxslabsavedamount = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(taxslabsavedamount * xtaxableAmt1 / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            ' Each year's figures must be fully set before this call, since it reads the shared
            ' fields.
            WriteLineInCashFlowEND()
        Loop


        con.Close()
        con.Dispose()
        con = Nothing

        cmd.Dispose()
        cmd = Nothing

        ' This runs once after all years, when the connection is already closed.
        CommonMatRoutine()


    End Sub
    ''' <summary>
    ''' Reads the same row and sets the same header fields as GSF_ENDOW814. It then inserts rows
    ''' into CashFlowSheet without computing any values.
    ''' </summary>
    Private Sub GSF_ENDOW189(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        Dim con As OleDb.OleDbConnection
        Dim strsql As String

        Dim sqlstr As String
        Dim stcon As OleDb.OleDbConnection
        Dim stcmd As OleDb.OleDbCommand

        Dim premiumterm As Integer

        strsql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        con = New OleDb.OleDbConnection(m.strConnXLDB)
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        cmd = New OleDb.OleDbCommand(strsql, con)
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@csrno", csrno)

        dr = cmd.ExecuteReader

        dr.Read()

        PoltermCtr = 0

        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        xPlanCode = dr("plancode")
        xPolterm = dr("PolicyTerm")
        xPrmTerm = dr("PremiumTerm")
        xSOcount = dr("SettlementOptionNumber")


        ' The loop count is fixed at 50 and does not depend on PolicyTerm or PremiumTerm.
        premiumterm = 50
        Do While PoltermCtr < premiumterm
            IfFABincluded = dr("FABincludedBIT")

            PoltermCtr = PoltermCtr + 1

            ' Every column gets the text '1', so each of the 50 rows is identical.
            sqlstr = "insert into CashFlowSheet (xFABrate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT)values("

            sqlstr = sqlstr & "'" & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "','"
            sqlstr = sqlstr & "1" & "')"

            ' A new connection to m.strConnAgent is opened and closed for every row.
            stcon = New OleDb.OleDbConnection(m.strConnAgent)
            If stcon.State = ConnectionState.Closed Then
                stcon.Open()
            End If
            stcmd = New OleDb.OleDbCommand(sqlstr, stcon)
            stcmd.ExecuteNonQuery()
            stcmd.Dispose()
            stcmd = Nothing

            stcon.Close()
            stcon.Dispose()
            stcon = Nothing
        Loop

        con.Close()
        con.Dispose()
        con = Nothing

        cmd.Dispose()
        cmd = Nothing

    End Sub
    ''' <summary>
    ''' The arguments are taken as term then year but passed to PlanDB as year then term. No return
    ''' type is declared, so the Double comes back as Object.
    ''' </summary>
    Private Function GetSVofPremiums(ByVal GSVterm As Integer, ByVal GSVyear As Integer)
        Dim retVal As Double = 0
        retVal = PlanDB.SVofPrms814(GSVyear, GSVterm)
        Return (retVal)
    End Function


    ''' <summary>
    ''' Same argument swap as GetSVofPremiums, using the bonus table.
    ''' </summary>
    Private Function Getsvofbonuses(ByVal GSVBonTerm As Integer, ByVal GSVYear As Integer)
        Dim retVal As Double = 0
        retVal = PlanDB.SVofBonuses814(GSVYear, GSVBonTerm)
        Return (retVal)
    End Function



End Class
