' Builds the year-by-year cash-flow projection for one presentation row, picked by PSRNo1, PSRNo2
' and CSRNo. It reads that row from inputtoPresentation and loops once per policy year. Each pass
' computes bonus, FAB, premiums, paid-up and surrender values, loan, survival benefit, risk cover
' and tax saved, then calls WriteLineInCashFlowMB. The class-level x-fields carry these figures
' between the calls. The code reads FABrate, PaidUpFactorMB and svfactor right after calling the
' matching Find routines. After the loop it moves age and year one step on, works out the maturity
' amount and calls CommonMatRoutineMB.
Imports System.Data.SQLite
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits Form

    ''' <summary>
    ''' These figures are class fields, so they persist across loop passes and after the loop.
    ''' xModalPremium and xaccsa still hold the previous year's values when the next pass reads
    ''' them.
    ''' </summary>
    Dim xsaMultiplier, xbonusRate, xBonusAmount, xFABrate, xFABamount, _
    xlaRate, xlaAmount, xaccsa, _
    xModalPremium, xAnnualisedPremium, _
    xSV, xLoan, xSBMat, _
    xNaturalRiskCover, xAccidentRiskCover As Double
    Private Sub GSF_75(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        '---------------------------------------------------------------------------
        '
        '   For PSRNo1 and PSRNo2 and CSRNo
        '       read InputtoPresentation Table
        '       then generate all persistency data
        '               Cash Flow Data for MB
        '               Projecting Bonus and FAB for MB
        '
        '---------------------------------------------------------------------------

        Dim cmd As OleDbCommand
        ' OleDb binds the ? markers by position, so the three parameters below must be added in
        ' this order.
        Dim strSQL As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim cn As New OleDbConnection(m.strConnXLDB)
        Dim dr As OleDbDataReader = Nothing
        Try
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(strSQL, cn)
        ' A Nothing key is passed as an empty string.
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@csrno", csrno)

        dr = cmd.ExecuteReader
        dr.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        Dim PremCtr As Integer

        ' The loop runs once per policy year, from 1 to Policyterm, all from the single row read
        ' above.
        Do While PoltermCtr < dr.Item("Policyterm")
            PoltermCtr += 1
            xPolterm = dr.Item("PolicyTerm")
            xPrmTerm = dr.Item("PremiumTerm")
            xPlanCode = dr.Item("PlanCode")
            xcsrno = dr.Item("CSRNo")
            xpsrno1 = dr.Item("psrno1")         'DO NOT DELETE
            xpsrno2 = dr.Item("psrno2")         'DO NOT DELETE
            xSOcount = dr.Item("SettlementOptionNumber")

            xAge = dr.Item("EntryAge") + (PoltermCtr - 1)
            ' The calendar year is taken from characters 7 to 10 of DOC; Val gives 0 if they are
            ' not numeric.
            xYear = Val(Mid(dr.Item("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = dr.Item("BaseSumAssured")

            ' Death cover multiple of base sum assured: 2 for plan 88, 3 for plan 133, 1 for any
            ' other plan.
            If dr.Item("Plancode") = "88" Then  '5 Pay Income for Life
                xsaMultiplier = 2
            ElseIf dr.Item("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If

            '' bonus 
            xbonusRate = dr.Item("ProjectedBonusRate")
            ' Bonus accrues simply per year. For example, rate 40, SA 500000, year 3 gives
            ' 40*500000*3/1000 = 60000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            '' FAB
            If PoltermCtr >= 15 Then
                FindFABrateMB(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = 0 : xlaAmount = 0

            xTRSA = dr.Item("TermSumAssured")
            xCIRsa = dr.Item("CIRSumAssured")

            XMode = dr.Item("PremiumMode")
            PremCtr = 0

            ' PremCtr is instalments per year, and S is counted as 1. Any other mode leaves it 0.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                PremCtr = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                PremCtr = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                PremCtr = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                PremCtr = 12
            End If

            Dim modalprem As Double
            ' This uses xaccsa as left by the previous year, before it is refreshed below. For
            ' example, 100000 monthly gives 100000/1000/12 = 8.33.
            modalprem = xaccsa / 1000 / PremCtr

            If xAge <= 70 Then
                xaccsa = dr.Item("AccSumAssured")
            Else
                xaccsa = 0
            End If

            If PoltermCtr > dr.Item("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            ElseIf xAge > 70 Then
                xModalPremium = xModalPremium - modalprem
                xAnnualisedPremium = Math.Round(xModalPremium * PremCtr)
            ElseIf Mid(XMode, 1, 1) = "Y" Then
                xModalPremium = dr.Item("BaseYlyPremium") + dr.Item("AccYlyPremium") + dr.Item("TRYlyPremium") + _
                dr.Item("CIRYlyPremium") + dr.Item("cirPWBYlyPremium") + dr.Item("STYlyPremium")
                xAnnualisedPremium = xModalPremium
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xModalPremium = dr.Item("BaseHlyPremium") + dr.Item("AccHlyPremium") + dr.Item("TRHlyPremium") + _
                dr.Item("CIRHlyPremium") + dr.Item("cirPWBHlyPremium")
                xAnnualisedPremium = xModalPremium * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xModalPremium = dr.Item("BaseQlyPremium") + dr.Item("AccQlyPremium") + dr.Item("TRQlyPremium") + _
                dr.Item("CIRQlyPremium") + dr.Item("cirPWBQlyPremium")
                xAnnualisedPremium = xModalPremium * 4
            ElseIf Mid(XMode, 1, 3) = "Mon" Then
                xModalPremium = dr.Item("BaseMlyORDPremium") + dr.Item("AccMlyORDPremium") + dr.Item("TRMlyORDPremium") + _
                dr.Item("CIRMlyORDPremium") + dr.Item("cirPWBMlyORDPremium")
                xAnnualisedPremium = xModalPremium * 12
            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                xModalPremium = dr.Item("BaseMlyECSPremium") + dr.Item("AccMlyECSPremium") + dr.Item("TRMlyECSPremium") + _
                dr.Item("CIRMlyECSPremium") + dr.Item("cirPWBMlyECSPremium")
                xAnnualisedPremium = xModalPremium * 12
            End If

            Dim PrevPoltermCtr As Integer
            Dim PrevBonusAmount As Double
            Dim CurrpaidupFactor As Double

            PrevPoltermCtr = PoltermCtr - 1
            CurrpaidupFactor = 0
            PrevBonusAmount = Math.Round(xbonusRate * xSA * PrevPoltermCtr / 1000)
            ' Paid-up and surrender factors are looked up for the last completed year,
            ' PoltermCtr-1.
            FindPaidUpFactor(Val(dr.Item("Plancode")), dr.Item("Policyterm"), PrevPoltermCtr)
            CurrpaidupFactor = Math.Round(xSA * PaidUpFactorMB / 1000)

            '' PAID UP VALUES
            CurrpaidupFactor = CurrpaidupFactor + PrevBonusAmount
            FindSVFactorEND(PoltermCtr - 1, dr.Item("Policyterm"))

            ' Surrender value is the paid-up value, SA*factor/1000 plus bonus to the previous
            ' year, scaled by svfactor percent.
            xSV = Math.Round(CurrpaidupFactor * svfactor / 100)
            xLoan = xSV * 0.9
            ' Loan is 90% of SV rounded down to a multiple of 250. For example, SV 10100 gives
            ' 9090, then 9000.
            xLoan = xLoan - (xLoan Mod 250)


            ' No surrender or loan value in the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If

            '' MATURITY BENEFIT - for maturity
            If PoltermCtr = 6 Or PoltermCtr = 11 Or PoltermCtr = 16 Then
                xSBMat = xSA * 0.2
            Else : xSBMat = 0
            End If

            xmult = xsaMultiplier
            xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim TaxSlab As Double = m.TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlab = 0
            ElseIf dr.Item("PolicyTerm") < 10 Then
                TaxSlab = 0
            ElseIf (xSA / xAnnualisedPremium) < 10 Then
                TaxSlab = 0
            End If

            Dim modalpremtemp As Double = 0
            ' Tax relief applies to at most 100000 of premium. For example, 120000 at slab 30
            ' gives 30000.
            modalpremtemp = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(modalpremtemp * TaxSlab / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            WriteLineInCashFlowMB()
        Loop

        Finally
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
            cn.Dispose()
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
        cn = Nothing
        cmd = Nothing

        ' The maturity row is dated one year after the last policy year.
        xAge = xAge + 1
        xYear = xYear + 1

        ' Maturity pays SA plus final bonus and FAB, less the three 20% survival payments (0.6 of
        ' SA).
        xSBMat = xSA + xBonusAmount + xFABamount - (xSA * 0.6)
        CommonMatRoutineMB()

    End Sub


End Class
