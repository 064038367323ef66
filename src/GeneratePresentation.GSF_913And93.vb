' Builds the year-by-year cash-flow rows for a policy presentation from one row of
' inputtoPresentation, matched on psrno1, psrno2 and csrno. Each sub runs a loop once per policy
' year. The loop fills form-level fields such as xAge, xYear, xSA, xSV, xLoan and the risk covers,
' then calls a writer routine that reads those fields. Every field must therefore be set before
' that call. After the loop, age and year are advanced one past the last policy year for a
' maturity row. GSF_913 inserts that row into CashFlowSheet itself, while GSF_93 leaves it to
' CommonMatRoutineMB.
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Projection in which, within the premium term, the modal and annualised premium are
    ''' BaseSinglePremium, and no bonus, FAB or survival benefit accrues.
    ''' </summary>
    Private Sub GSF_913(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strsql As String
        Dim conn, conn2 As OleDbConnection
        Dim ad, cmd As OleDbCommand
        Dim dr As OleDbDataReader
        ' OleDb binds ? placeholders by position, so the three AddWithValue calls below must stay
        ' in this order.
        strsql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        conn = New OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        ad = New OleDbCommand(strsql, conn)
        ad.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        ad.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        ad.Parameters.AddWithValue("@csrno", csrno)
        dr = ad.ExecuteReader()
        ' Read's result is not checked, so a matching row must exist before any field is read. The
        ' loop reuses this single row for every year.
        dr.Read()
        PoltermCtr = 0
        Dim x2 As Double
        xbonusRate = 0 : xFABrate = 0 : FABrate = 0

        Dim SBPremium As Double, ValueGuaranteedAdditionalBenefits As Double
        Dim xaccYlyPremium As Double, xaccHlyPremium As Double, xaccQlyPremium As Double
        SBPremium = 0 : ValueGuaranteedAdditionalBenefits = 0
        xaccYlyPremium = 0 : xaccHlyPremium = 0 : xaccQlyPremium = 0

        ' PoltermCtr is a shared field that counts policy years from 1 to Policyterm. A Policyterm
        ' of 0 skips the loop, but the maturity row is still built.
        While PoltermCtr < dr("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xcsrno = dr("CSRNo")
            xpsrno1 = dr("psrno1")
            xpsrno2 = dr("psrno2")
            xSOcount = dr("SettlementOptionNumber")
            XMode = Mid(dr("premiummode"), 1, 1)
            ' Age and year advance with the counter. In year 3, entry age 30 gives xAge 32, and
            ' the year parsed by Val from characters 7-10 of DOC is increased by 2.
            xAge = dr("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(dr("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = dr("BaseSumAssured")
            xTRSA = 0
            SBPremium = dr("BaseSinglePremium")
            xaccYlyPremium = dr("AccYlyPremium")
            xaccHlyPremium = dr("AccHlyPremium")
            xaccQlyPremium = dr("AccQlyPremium")
            xsaMultiplier = 1 : FABrate = 0
            ' FABrate is set to 0 just above, so xFABamount is always 0 in this projection.
            xFABrate = FABrate : xFABamount = Math.Round(xSA * xFABrate / 1000)

            If IsDBNull(dr.Item("projectedLA")) Then
                xlaRate = 0
            Else
                xlaRate = dr("projectedla")
            End If
            xlaAmount = xaccYlyPremium
            Dim ModalPremiumFlag As Integer = 0
            If Mid(XMode, 1, 1) = "S" Then
                xModalPremium = dr("BaseSinglePremium")
                ModalPremiumFlag = 1
            End If
            xaccsa = 0 : xCIRsa = 0
            ' The premium term is compared with the year already completed. With PremiumTerm 1,
            ' only year 1 has an annualised premium, and later years get 0.
            If (PoltermCtr - 1) >= dr("PremiumTerm") Then
                xAnnualisedPremium = 0
            Else
                xModalPremium = dr("BaseSinglePremium")
                xAnnualisedPremium = xModalPremium
            End If
            xSV = 0 : xLoan = 0 : xSBMat = 0
            x2 = xNaturalRiskCover
            xNaturalRiskCover = Math.Round(xSA)
            xAccidentRiskCover = xNaturalRiskCover
            ' The surrender value is 90% of the modal premium less AccHlyPremium, and the loan is
            ' 60% of it rounded down to a multiple of 250. For example, xSV 10100 gives 6060, and
            ' 6060 - 60 = 6000.
            xSV = Math.Round((xModalPremium - xaccHlyPremium) * 0.9)
            xLoan = xSV * 0.6
            xLoan -= xLoan Mod 250
            xNaturalRiskCover = xNaturalRiskCover
            xAccidentRiskCover = xNaturalRiskCover
            Dim TSS As Double : TSS = m.TaxSlabSaved
            Dim x As Double : x = 0
            ' The tax saving is taken only on premium up to 100000. A premium of 150000 at a TSS
            ' of 30 saves 30000.
            x = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(x * TSS / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = dr("plancode")
            xPolterm = dr("PolicyTerm")
            xPrmTerm = dr("premiumTerm")

            WriteLineInCashFlowEND()

        End While

        conn.Close()
        conn.Dispose()
        conn = Nothing
        ad.Dispose() : ad = Nothing
        ' The maturity row uses the age and year after the final policy year.
        xAge = xAge + 1 : xYear = xYear + 1

        ' AccQlyPremium from the input row becomes the maturity amount, and every other amount in
        ' the row is inserted as 0.
        xSBMat = Math.Round(xaccQlyPremium + 0)
        Dim strCFS As String
        strCFS = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,"
        strCFS = strCFS & "xSA, xsaMultiplier , xbonusRate,"
        strCFS = strCFS & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, "
        strCFS = strCFS & "xaccsa ,xtrsa, xcirsa,xMode,"
        strCFS = strCFS & "xModalPremium,xAnnualisedPremium, xtaxsaved, "
        strCFS = strCFS & "xannualisedpremiumPT ,xSVamount, xLoanamount,"
        strCFS = strCFS & "xSBMatAmount, xnaturalriskcover, xaccidentriskcover,"
        strCFS = strCFS & "xpolterm, xprmterm, xplancode)"
        strCFS = strCFS & "values("
        ' Numbers are joined into the SQL text directly. The three strings go through ?
        ' placeholders in the order psr1, psr2, plancode, which must match the AddWithValue calls
        ' below. xMode is written as the quoted text '0'.
        strCFS = strCFS & "?,?," & xcsrno & "," & xAge & "," & xYear & ","
        strCFS = strCFS & 0 & "," & 0 & "," & 0 & ","
        strCFS = strCFS & 0 & "," & 0 & "," & 0 & "," & 0 & ","

        strCFS = strCFS & 0 & "," & 0 & "," & 0 & "," & 0 & ",'" & 0 & "',"
        strCFS = strCFS & 0 & "," & 0 & "," & 0 & "," & 0 & "," & 0 & ","

        strCFS = strCFS & 0 & "," & xSBMat & ","
        strCFS = strCFS & 0 & "," & 0 & "," & xPolterm & "," & xPrmTerm & ",?)"
        ' The insert runs on its own connection, opened and disposed here.
        conn2 = New OleDbConnection(m.strConnXLDB)
        If conn2.State = ConnectionState.Closed Then conn2.Open()
        cmd = New OleDbCommand(strCFS, conn2)
        cmd.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        cmd.ExecuteNonQuery()
        conn2.Close()
        conn2.Dispose()
        conn2 = Nothing
        cmd.Dispose()
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Endowment-style projection with a simple accruing bonus, a FAB from year 15, survival
    ''' benefits and a surrender value based on paid-up value.
    ''' </summary>
    Private Sub GSF_93(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strsql As String
        Dim conn As OleDbConnection
        Dim ad As OleDbCommand
        Dim dr As OleDbDataReader
        strsql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        conn = New OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        ad = New OleDbCommand(strsql, conn)
        ad.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        ad.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        ad.Parameters.AddWithValue("@csrno", csrno)
        dr = ad.ExecuteReader()
        dr.Read()
        PoltermCtr = 0
        Dim xSVrate As Double, xsv2 As Double
        Dim modalfactor As Integer
        xbonusRate = 0 : xFABrate = 0 : FABrate = 0

        While PoltermCtr < dr("policyterm")
            PoltermCtr = PoltermCtr + 1
            xPolterm = dr("PolicyTerm") : xPrmTerm = dr("PremiumTerm")
            xPlanCode = dr("PlanCode")
            xcsrno = dr("CSRNo")
            xpsrno1 = dr("psrno1")
            xpsrno2 = dr("psrno2")
            xSOcount = dr("SettlementOptionNumber")
            xAge = dr("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(dr("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = dr("BaseSumAssured")

            ' The sum-assured multiplier is 2 for plan 88, 3 for plan 133 and 1 for any other
            ' plan. It scales the natural risk cover.
            If dr("Plancode") = "88" Then
                xsaMultiplier = 2
            Else
                If dr("Plancode") <> "133" Then
                    xsaMultiplier = 1
                Else
                    xsaMultiplier = 3
                End If
            End If
            xbonusRate = dr("ProjectedBonusRate")
            ' The bonus accrues linearly. A rate of 40 on an SA of 100000 gives 40*100000*5/1000 =
            ' 20000 in year 5.
            xBonusAmount = xbonusRate * xSA * (PoltermCtr) / 1000 : xBonusAmount = Math.Round(xBonusAmount)

            ' FABrate is zeroed before the loop and is only changed by FindFABrateMB, so years
            ' before 15 copy a zero rate on the next line.
            If (PoltermCtr) >= 15 Then
                FindFABrateMB(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = FABrate : xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0 : xlaAmount = 0

            xTRSA = dr("TermSumAssured") : xCIRsa = dr("CIRSumAssured")
            XMode = dr("PremiumMode")
            modalfactor = 0
            ' Y and S count as 1 instalment a year, H as 2, Q as 4, and any mode starting with M
            ' as 12.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then modalfactor = 1
            If Mid(XMode, 1, 1) = "H" Then modalfactor = 2
            If Mid(XMode, 1, 1) = "Q" Then modalfactor = 4
            If Mid(XMode, 1, 1) = "M" Then modalfactor = 12
            ' xaccsa still holds the previous year's accident sum assured here, because it is
            ' reassigned two lines below. For example, 100000 in H mode gives xSVrate 100 and xsv2
            ' 50 per instalment.
            xSVrate = xaccsa / 1000
            xsv2 = xSVrate / modalfactor
            If xAge <= 70 Then xaccsa = dr("AccSumAssured") Else xaccsa = 0

            ' After the premium term, both premiums are 0. Past age 70, the previous modal premium
            ' is reduced by xsv2. Otherwise the premium is the sum of the five components for the
            ' mode.
            If (PoltermCtr) > dr("PremiumTerm") Then
                xModalPremium = 0 : xAnnualisedPremium = 0
            ElseIf xAge > 70 Then
                xModalPremium -= xsv2
                xAnnualisedPremium = Math.Round(xModalPremium * modalfactor)
            ElseIf Mid(XMode, 1, 1) = "Y" Then
                xModalPremium = dr("BaseYlyPremium") + dr("AccYlyPremium") + _
                                dr("TRYlyPremium") + dr("CIRYlyPremium") + dr("CirPWBYlyPremium")
                xAnnualisedPremium = xModalPremium
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xModalPremium = dr("BaseHlyPremium") + dr("AccHlyPremium") + _
                                dr("TRHlyPremium") + dr("CIRHlyPremium") + dr("cirPWBHlyPremium")
                xAnnualisedPremium = xModalPremium * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xModalPremium = dr("BaseQlyPremium") + dr("AccQlyPremium") + _
                                dr("TRQlyPremium") + dr("CIRQlyPremium") + dr("CirPWBQlyPremium")
                xAnnualisedPremium = xModalPremium * 4
            ElseIf Mid(XMode, 1, 3) = "Mon" Then
                xModalPremium = dr("BaseMlyORDPremium") + dr("AccMlyORDPremium") + _
                                dr("TRMlyORDPremium") + dr("CIRMlyORDPremium") + dr("CirPWBMlyORDPremium")
                xAnnualisedPremium = xModalPremium * 12
            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                xModalPremium = dr("BaseMlyECSPremium") + dr("AccMlyECSPremium") + _
                                dr("TRMlyECSPremium") + dr("CIRMlyECSPremium") + dr("CirPWBMlyECSPremium")
                xAnnualisedPremium = xModalPremium * 12
            End If

            Dim xCSV As Double, xSVamt As Double, SV2 As Double
            Dim y2 As Integer = PoltermCtr - 1 : SV2 = 0 : xCSV = 0
            ' The cash value is the bonus accrued to the previous year plus the paid-up value,
            ' taken from PaidUpFactorMB and set by FindPaidUpFactor. It is then scaled by svfactor
            ' percent, which is set by FindSVFactorEND.
            xSVamt = Math.Round(xbonusRate * xSA * (PoltermCtr - 1) / 1000)
            FindPaidUpFactor(Val(dr("Plancode")), dr("Policyterm"), y2)
            SV2 = Math.Round(xSA * PaidUpFactorMB / 1000)
            xCSV = SV2 + xSVamt
            FindSVFactorEND(PoltermCtr - 1, dr("Policyterm"))
            xSV = Math.Round(xCSV * svfactor / 100)
            ' The loan is 90% of the surrender value, rounded down to a multiple of 250, and both
            ' are 0 in the first three years.
            xLoan = xSV * 0.9 : xLoan = xLoan - (xLoan Mod 250)
            If PoltermCtr < 4 Then xSV = 0 : xLoan = 0
            ' A survival benefit of 15% of SA is paid only in years 6, 11, 16 and 21. An SA of
            ' 100000 gives 15000.
            If (PoltermCtr) <> 6 And (PoltermCtr) <> 11 And (PoltermCtr) <> 16 And (PoltermCtr) <> 21 Then
                xSBMat = 0
            Else
                xSBMat = xSA * 0.15
            End If
            xmult = xsaMultiplier
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover
            Dim TSS As Double : TSS = m.TaxSlabSaved
            ' No tax saving applies for single-premium mode, policy terms under 10, or an SA below
            ' ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then TSS = 0
            If dr("PolicyTerm") < 10 Then TSS = 0
            If (xSA / xAnnualisedPremium) < 10 Then TSS = 0
            Dim y As Double : y = 0
            y = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(y * TSS / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            WriteLineInCashFlowMB()
        End While
        conn.Close()
        conn.Dispose()
        conn = Nothing
        ad.Dispose() : ad = Nothing
        xAge = xAge + 1 : xYear = xYear + 1
        ' The maturity amount is SA plus the final bonus and FAB, less 60% of SA. That 60% equals
        ' the four 15% survival payments.
        xSBMat = xSA + xBonusAmount + xFABamount - (xSA * 0.6)
        CommonMatRoutineMB()
    End Sub

End Class
