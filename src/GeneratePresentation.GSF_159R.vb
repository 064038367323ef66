' Builds a year-by-year illustration for one policy. GSF_159R reads a single inputtoPresentation
' row chosen by psrno1, psrno2 and csrno. For each policy year it fills the class-level x-prefixed
' fields and calls WriteLineInCashFlowMB. Opening years, counted by SOcount from entry age,
' accumulate annualised base premium into cover. Later years use a 75-per-thousand bonus and an
' svfactor that FindSVFactorEND sets before it is read. After the loop one closing row, with age
' and year plus one and the amount in xSBMatamount, is inserted directly into CashFlowSheet.
Partial Public Class GeneratePresentation
    Inherits Form

    ''' <summary>
    ''' Only the first matching row is used. The premium rules and the closing row depend on class
    ''' fields that this method sets but does not always reset, such as xModalPremium,
    ''' xNaturalRiskCover and xaccsa.
    ''' </summary>
    Private Sub GSF_159R(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim PlanCode As String
        Dim EntryAge, Polterm, SOcount As Integer
        Dim cnt1XL, cnt2XL As OleDb.OleDbConnection
        Dim cmd1XL, cmd2XL As OleDb.OleDbCommand
        Dim StrSQLXL As String

        Dim dr1XL As OleDb.OleDbDataReader
        Dim where(5) As String

        ' Both string keys have single quotes doubled so they stay inside their literals. csrno
        ' goes in unquoted and becomes text when stored in the String array.
        where(0) = "select * from inputtoPresentation where PSRNO1='"
        where(1) = Replace(psrno1, "'", "''")
        where(2) = "'and psrno2='"
        where(3) = Replace(psrno2, "'", "''")
        where(4) = "' and csrno="
        where(5) = csrno

        StrSQLXL = String.Concat(where)
        cnt1XL = New OleDb.OleDbConnection(m.strConnXLDB)
        Try
        If cnt1XL.State = ConnectionState.Closed Then cnt1XL.Open()
        cmd1XL = New OleDb.OleDbCommand(StrSQLXL, cnt1XL)

        dr1XL = cmd1XL.ExecuteReader
        ' If no row matches, Read returns False and the first Item access throws, so control goes
        ' to Finally and nothing is written.
        dr1XL.Read()
        ' These class-level counters and rates persist between calls, so they are cleared here.
        ' PoltermCtr also drives the loop below.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        EntryAge = dr1XL.Item("EntryAge")
        xSOcount = dr1XL.Item("SettlementOptionNumber")

        PlanCode = dr1XL.Item("PlanCode")

        Polterm = dr1XL.Item("policyterm")

        ' SOcount is how many opening years take the premium-accumulation path. Entry age 0 gives
        ' 7, 1 gives 6, 2 gives 5, 3 gives 4 and 4 gives 3. Ages 5 to 10 give 2, and any other age
        ' gives 0, so every year then uses the bonus path.
        SOcount = 0
        If EntryAge = 10 Or EntryAge = 9 Or EntryAge = 8 Or EntryAge = 7 Or EntryAge = 6 Or EntryAge = 5 Then SOcount = 2
        If EntryAge = 4 Then SOcount = 3
        If EntryAge = 3 Then SOcount = 4
        If EntryAge = 2 Then SOcount = 5
        If EntryAge = 1 Then SOcount = 6
        If EntryAge = 0 Then SOcount = 7

        ' lamount carries the last year's xlaAmount into the closing maturity row.
        Dim lamount As Double = 0
        Dim mode As Integer
        ' i is incremented in step with PoltermCtr, so both hold the current 1-based policy year.
        ' A Polterm of 0 or less runs no iterations.
        Dim i As Integer = 0

        Do While PoltermCtr < Polterm
            i = i + 1
            PoltermCtr += 1

            xPolterm = dr1XL.Item("PolicyTerm")
            xPrmTerm = dr1XL.Item("PremiumTerm")
            xPlanCode = dr1XL.Item("PlanCode")
            xcsrno = dr1XL.Item("CSRNo")
            xpsrno1 = dr1XL.Item("psrno1")
            xpsrno2 = dr1XL.Item("psrno2")

            ' Age and calendar year step by one each year. The base year is the number in
            ' characters 7 to 10 of DOC.
            xAge = dr1XL.Item("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(dr1XL.Item("DOC"), 7, 4)) + (PoltermCtr - 1)

            xSA = dr1XL.Item("BaseSumAssured")
            xsaMultiplier = 1
            xbonusRate = dr1XL.Item("ProjectedBonusRate")
            xBonusAmount = 0

            ' FindFABrate is called only from year 15 onward.
            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = 0
            xFABamount = 0

            ' The rate is per thousand of xSA: years 1 to 4 get 0, years 13 and later get 90. With
            ' xSA 100000 in year 10, the rate is 55 and xlaAmount is 5500.
            xlaRate = 0
            If PoltermCtr = 5 Then
                xlaRate = 25
            ElseIf PoltermCtr = 6 Then
                xlaRate = 30
            ElseIf PoltermCtr = 7 Then
                xlaRate = 35
            ElseIf PoltermCtr = 8 Then
                xlaRate = 40
            ElseIf PoltermCtr = 9 Then
                xlaRate = 45
            ElseIf PoltermCtr = 10 Then
                xlaRate = 55
            ElseIf PoltermCtr = 11 Then
                xlaRate = 65
            ElseIf PoltermCtr = 12 Then
                xlaRate = 75
            ElseIf PoltermCtr > 12 Then
                xlaRate = 90
            End If

            xlaAmount = xSA * xlaRate / 1000
            lamount = xlaAmount
            xTRSA = dr1XL.Item("TermSumAssured")
            xCIRsa = dr1XL.Item("CIRSumAssured")
            XMode = dr1XL.Item("PremiumMode")

            ' mode is the number of instalments per year, taken from the first letter: S counts as
            ' 1. An unmatched letter leaves mode at 0.
            mode = 0

            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                mode = 1

            ElseIf Mid(XMode, 1, 1) = "H" Then
                mode = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                mode = 4

            ElseIf Mid(XMode, 1, 1) = "M" Then
                mode = 12

            End If
            ' accPremium uses xaccsa as left by the previous year, or by the previous call in year
            ' 1, because xaccsa is reloaded only afterwards.
            Dim accPremium As Double
            accPremium = (xaccsa / 1000) / mode
            Dim RPU As Double = 0
            ' The acc sum assured applies only up to age 70.
            If xAge <= 70 Then
                xaccsa = dr1XL.Item("AccSumAssured")
            Else
                xaccsa = 0
            End If

            ' Past the premium term the premium is zero. Above 70, the previous year's
            ' xModalPremium is reduced by accPremium and re-annualised. Ages 18 to 70 get zero.
            ' Only ages under 18 load premiums from the row.
            If PoltermCtr > dr1XL.Item("PremiumTerm") Then


                xModalPremium = 0
                xAnnualisedPremium = 0

            ElseIf xAge > 70 Then


                xModalPremium = xModalPremium - accPremium
                xAnnualisedPremium = System.Math.Round(xModalPremium * mode)

            ElseIf xAge >= 18 Then
                If xAge > 17 And xAge < 71 Then
                    xModalPremium = 0
                    xAnnualisedPremium = 0
                End If

            Else
                ' Yearly mode adds only the base and CHLDPWB premiums. Monthly modes are told
                ' apart by "Mon" versus "M-ECS". For half-yearly, a modal 5000 gives an annualised
                ' 10000 and RPU is twice the base premium. An "S" mode matches no branch, leaving
                ' xModalPremium as it was and RPU at 0.
                If Mid(XMode, 1, 1) = "Y" Then

                    xModalPremium = dr1XL.Item("BaseYlyPremium") + dr1XL.Item("CHLDPWBYlyPremium")
                    xAnnualisedPremium = xModalPremium
                    RPU = dr1XL.Item("BaseYlyPremium")

                ElseIf Mid(XMode, 1, 1) = "H" Then
                    xModalPremium = dr1XL.Item("BaseHlyPremium") + dr1XL.Item("AccHlyPremium") + dr1XL.Item("TRHlyPremium") + dr1XL.Item("CIRHlyPremium") + dr1XL.Item("CHLDPWBHlyPremium")
                    xAnnualisedPremium = xModalPremium * 2
                    RPU = dr1XL.Item("BaseHlyPremium") * 2


                ElseIf Mid(XMode, 1, 1) = "Q" Then
                    xModalPremium = dr1XL.Item("BaseQlyPremium") + dr1XL.Item("AccQlyPremium") + dr1XL.Item("TRQlyPremium") + dr1XL.Item("CIRQlyPremium") + dr1XL.Item("CHLDPWBQlyPremium")
                    xAnnualisedPremium = xModalPremium * 4
                    RPU = dr1XL.Item("BaseQlyPremium") * 4


                ElseIf Mid(XMode, 1, 3) = "Mon" Then
                    xModalPremium = dr1XL.Item("BaseMlyORDPremium") + dr1XL.Item("AccMlyORDPremium") + dr1XL.Item("TRMlyORDPremium") + dr1XL.Item("CIRMlyORDPremium") + dr1XL.Item("CHLDPWBMlyORDPremium")
                    xAnnualisedPremium = xModalPremium * 12
                    RPU = dr1XL.Item("BaseMlyORDPremium") * 12

                ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                    xModalPremium = dr1XL.Item("BaseMlyECSPremium") + dr1XL.Item("AccMlyECSPremium") + dr1XL.Item("TRMlyECSPremium") + dr1XL.Item("CIRMlyECSPremium") + dr1XL.Item("CHLDPWBMlyECSPremium")
                    xAnnualisedPremium = xModalPremium * 12
                    RPU = dr1XL.Item("BaseMlyECSPremium") * 12

                End If
            End If

            ' Years 1 and 2 get nothing. Later years take 90% of BaseSinglePremium. The loan is
            ' 90% of that, rounded down to a multiple of 250: 10100 gives 9090, which becomes
            ' 9000.
            If PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 2 Then
                xSV = 0
                xLoan = 0
            Else
                Dim sv1 As Object = dr1XL.Item("BaseSinglePremium")
                xSV = Math.Round(sv1 * 0.9)
                xLoan = xSV * 0.9
                xLoan = xLoan - xLoan Mod 250

            End If

            ' Bonus path: the bonus is 75 per thousand of xSA for each completed year. Cover adds
            ' xlaAmount to xSA and the bonus, while rpu1 leaves xlaAmount out.
            If SOcount <= 0 Then
                xBonusAmount = (PoltermCtr - 1) * xSA * 75 / 1000
                xNaturalRiskCover = xSA + (PoltermCtr - 1) * xSA * 75 / 1000 + xlaAmount
                xAccidentRiskCover = xNaturalRiskCover
                Dim rpu1 As Double = xSA + (PoltermCtr - 1) * xSA * 75 / 1000 + 0
                ' This call must come before svfactor is read below; it is passed completed years
                ' and the policy term.
                FindSVFactorEND(PoltermCtr - 1, xPolterm)


                If PoltermCtr <= 2 Then
                    xSV = 0

                Else
                    xSV = System.Math.Round(rpu1 * svfactor / 100)
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If

                ' Because i equals PoltermCtr, this repeats the zeroing and recomputation just
                ' above.
                If i < 3 Then
                    xSV = 0
                    xLoan = 0

                Else

                    xSV = System.Math.Round(rpu1 * svfactor / 100)
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250
                End If

                ' At ages 18 to 24, xSV is reduced by the running total of the xSBMat amounts set
                ' at ages 18, 20, 22 and 24. That total is 0.2, 0.2, 0.4, 0.4, 0.7, 0.7 and 1.0 of
                ' xSA in turn.
                If xAge = 18 Then
                    xSBMat = xSA * 0.2
                    xSV = xSV - xSBMat
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
                If xAge = 19 Then
                    xSV = xSV - xSA * 0.2
                    xSBMat = 0
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
                If xAge = 20 Then
                    xSBMat = xSA * 0.2
                    xSV = xSV - xSA * 0.4
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
                If xAge = 21 Then
                    xSBMat = 0
                    xSV = xSV - xSA * 0.4
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
                If xAge = 22 Then
                    xSBMat = xSA * 0.3
                    xSV = xSV - xSA * 0.7
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
                If xAge = 23 Then
                    xSBMat = 0
                    xSV = xSV - xSA * 0.7
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
                If xAge = 24 Then
                    xSBMat = xSA * 0.3
                    xSV = xSV - xSA
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
                ' At 25, xSV is replaced by 75 per thousand of xSA per policy year: year 20 on
                ' 100000 gives 150000.
                If xAge = 25 Then
                    xSBMat = 0
                    xSV = System.Math.Round(75 * PoltermCtr * xSA / 1000)
                    xLoan = xSV * 0.9
                    xLoan = xLoan - xLoan Mod 250

                End If
            Else
                ' Accumulation path: each year adds RPU to xNaturalRiskCover, which this method
                ' never resets. Three years of RPU 12000 add 36000. xSV then equals the cover.
                SOcount = SOcount - 1
                xNaturalRiskCover = xNaturalRiskCover + RPU
                xAccidentRiskCover = xNaturalRiskCover
                xBonusAmount = 0
                xSV = xNaturalRiskCover
                xLoan = xSV * 0.9
                xLoan = xLoan - xLoan Mod 250

            End If
            ' The percentage from m.TaxSlabSaved is cleared for S mode, for a policy term under
            ' 10, or when xSA is less than ten times the annualised premium.
            Dim taxsaved1 As Double
            taxsaved1 = m.TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then
                taxsaved1 = 0

            ElseIf dr1XL.Item("PolicyTerm") < 10 Then
                taxsaved1 = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                taxsaved1 = 0
            End If
            ' The premium counted for tax is capped at 100000. An annualised 120000 at 30% saves
            ' 30000, leaving 90000 in ZZAnnualisedPremiumPT.
            Dim APP As Double = 0
            If xAnnualisedPremium <= 100000 Then
                APP = xAnnualisedPremium
            Else
                APP = 100000
            End If

            ZZtaxSaved = Math.Round(APP * taxsaved1 / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved


            xPlanCode = dr1XL.Item("plancode")
            xPolterm = dr1XL.Item("PolicyTerm")
            xPrmTerm = dr1XL.Item("PremiumTerm")
            ' Whatever path ran, xSV and xLoan are forced to zero in the first three years.
            If i < 4 Then
                xSV = 0
                xLoan = 0

            Else
            End If

            ' This runs once per year, after every per-year field has been set.
            WriteLineInCashFlowMB()

        Loop

        ' Setting these to Nothing stops Finally from disposing them again.
        cnt1XL.Close()
        cnt1XL.Dispose()
        cnt1XL = Nothing
        cmd1XL.Dispose()
        cmd1XL = Nothing
        xAge = xAge + 1
        xYear = xYear + 1
        ' After the loop PoltermCtr equals Polterm. With Polterm 20 and xSA 100000, this gives
        ' 150000 plus lamount 9000, so 159000.
        xSBMat = PoltermCtr * xSA * 75 / 1000 + lamount
        Dim sql As String
        ' The 29 columns here must match the order of the values assembled below.
        sql = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium,xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("
        ' ReDim without Preserve clears the array, so the joined prefix is kept in where(0).
        ' xsaMultiplier receives xmult and xbonusRate receives 0.
        ReDim where(17)
        where(0) = sql

        where(1) = "'"
        where(2) = Replace(xpsrno1, "'", "''")
        where(3) = "','"
        where(4) = Replace(xpsrno2, "'", "''")
        where(5) = "',"
        where(6) = xcsrno
        where(7) = ","

        where(8) = xAge
        where(9) = ","
        where(10) = xYear
        where(11) = ","
        where(12) = xSA
        where(13) = ","
        where(14) = xmult
        where(15) = ","


        where(16) = 0
        where(17) = ","

        sql = String.Concat(where)
        ' The remaining 21 values are mostly zero; only xMode and xplancode are quoted, and xMode
        ' gets the text '0'.
        ReDim where(42)
        where(0) = sql
        where(1) = 0
        where(2) = ","
        where(3) = 0
        where(4) = ","
        where(5) = 0
        where(6) = ","
        where(7) = 0
        where(8) = ","
        where(9) = 0
        where(10) = ","
        where(11) = 0
        where(12) = ","
        where(13) = 0
        where(14) = ","
        where(15) = 0
        where(16) = ",'"
        where(17) = 0
        where(18) = "',"
        where(19) = 0
        where(20) = ","
        where(21) = 0
        where(22) = ","
        where(23) = 0
        where(24) = ","
        where(25) = 0
        where(26) = ","
        where(27) = 0
        where(28) = ","
        where(29) = 0
        where(30) = ","
        where(31) = xSBMat
        where(32) = ","
        where(33) = 0
        where(34) = ","
        where(35) = 0
        where(36) = ","
        where(37) = xPolterm
        where(38) = ","
        where(39) = xPrmTerm
        where(40) = ",'"
        where(41) = Replace(xPlanCode, "'", "''")
        where(42) = "')"
        sql = String.Concat(where)
        ' The insert uses a second connection, since the first was already closed.
        cnt2XL = New OleDb.OleDbConnection(m.strConnXLDB)
        If cnt2XL.State = ConnectionState.Closed Then cnt2XL.Open()
        cmd2XL = New OleDb.OleDbCommand(sql, cnt2XL)
        cmd2XL.ExecuteNonQuery()
        cnt2XL.Close()
        cnt2XL.Dispose()
        cnt2XL = Nothing
        cmd2XL.Dispose()
        cmd2XL = Nothing
        ' xSBMat is cleared so later code starts from zero.
        xSBMat = 0
        Finally
            ' The reader is always closed here. The first connection and command are disposed here
            ' only when an exception left them set. dr1XL is Nothing if opening the connection
            ' failed.
            If dr1XL IsNot Nothing Then dr1XL.Close()
            If cnt1XL IsNot Nothing Then cnt1XL.Dispose()
            If cmd1XL IsNot Nothing Then cmd1XL.Dispose()
        End Try


    End Sub

End Class
