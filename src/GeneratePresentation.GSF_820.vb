' Builds a year-by-year illustration for one policy from the single inputtoPresentation row that
' matches the two PSR numbers and the CSR number. For each policy year it works out age, calendar
' year, bonus, FAB amount, premium for the payment mode, paid-up and surrender values, loan,
' periodic payout, risk cover and tax saving. It then passes that year to WriteLineInCashFlowMB
' through form-level fields. Those fields are also shared with FindFABrateMB, FindPaidUpFactor and
' FindSVFactorEND, which must set FABrate, PaidUpFactorMB and svfactor before they are read. After
' the loop, a maturity year is prepared for CommonMatRoutineMB.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
	Inherits System.Windows.Forms.Form

    Private Sub GSF_820(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim sqlstring As String
        ' OleDb binds "?" placeholders by position, so the three parameters must be added in this
        ' order; their names are ignored.
        sqlstring = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim con As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        With con
            If .State = ConnectionState.Closed Then
                .Open()
            End If
        End With
        Dim command As OleDbCommand = New OleDbCommand(sqlstring, con)
        ' A Nothing key is sent as an empty string rather than a null parameter value.
        command.Parameters.AddWithValue("@psrno1", If(psrno1, String.Empty))
        command.Parameters.AddWithValue("@psrno2", If(psrno2, String.Empty))
        command.Parameters.AddWithValue("@csrno", csrno)
        Dim rd As OleDbDataReader = command.ExecuteReader
        ' Only the first matching row is used; every year of the loop reads from this same row.
        rd.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        ' Runs once per policy year, with PoltermCtr going from 1 to PolicyTerm.
        While PoltermCtr < rd("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xPolterm = rd("PolicyTerm")
            xPrmTerm = rd("PremiumTerm")
            xPlanCode = rd("PlanCode")
            xcsrno = rd("CSRNo")
            xpsrno1 = rd("psrno1")
            xpsrno2 = rd("psrno2")
            xSOcount = rd("SettlementOptionNumber")
            ' Entry age 30 in year 3 gives 30 + 2 = 32.
            xAge = rd("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC are read as the start year, so "15/06/2010" in year 3
            ' gives 2012.
            xYear = Val(Mid(rd("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = rd("BaseSumAssured")
            If rd("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf rd("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If

            xbonusRate = rd("ProjectedBonusRate")
            ' Bonus accrues linearly, so rate 40 on SA 100000 in year 5 gives 40 × 100000 × 5 /
            ' 1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            ' FindFABrateMB is only called from year 15 onward, so earlier years keep the FABrate
            ' of 0 set before the loop.
            If PoltermCtr >= 15 Then
                FindFABrateMB(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = rd("TermSumAssured")
            xCIRsa = rd("CIRSumAssured")
            XMode = rd("PremiumMode")
            Dim modecode As Integer = 0
            ' Maps the first letter of the mode to payments per year. Y and S count as a single
            ' yearly payment.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                modecode = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                modecode = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                modecode = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                modecode = 12
            End If


            ' Uses the previous year's xaccsa, since it is refreshed just below, giving the
            ' accident premium per installment. For example, 120000 / 1000 / 12 = 10.
            Dim accremium As Double = xaccsa / 1000 / modecode
            If xAge <= 70 Then
                xaccsa = rd("AccSumAssured")
            Else
                xaccsa = 0
            End If
            ' After the premium term, no premium is payable.
            If PoltermCtr > rd("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0

            ElseIf xAge > 70 Then
                ' Removes the accident portion from last year's modal premium. xaccsa is 0 once
                ' age exceeds 70, so from the next year on accremium is 0.
                xModalPremium = xModalPremium - accremium
                xAnnualisedPremium = Math.Round(xModalPremium * modecode)
            ElseIf Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                ' Only the first year includes the ST premium column.
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = rd("BaseYlyPremium") + rd("AccYlyPremium") + rd("TRYlyPremium") + rd("CIRYlyPremium") + rd("cirPWBYlyPremium") + rd("STYlyPremium")
                Else
                    xModalPremium = rd("BaseYlyPremium") + rd("AccYlyPremium") + rd("TRYlyPremium") + rd("CIRYlyPremium") + rd("cirPWBYlyPremium")
                End If
                xAnnualisedPremium = xModalPremium
            ElseIf Mid(XMode, 1, 1) = "H" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = rd("BaseHlyPremium") + rd("AccHlyPremium") + rd("TRHlyPremium") + rd("CIRHlyPremium") + rd("cirPWBHlyPremium") + rd("STHlyPremium")
                Else
                    xModalPremium = rd("BaseHlyPremium") + rd("AccHlyPremium") + rd("TRHlyPremium") + rd("CIRHlyPremium") + rd("cirPWBHlyPremium")
                End If
                xAnnualisedPremium = xModalPremium * 2

            ElseIf Mid(XMode, 1, 1) = "Q" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = rd("BaseQlyPremium") + rd("AccQlyPremium") + rd("TRQlyPremium") + rd("CIRQlyPremium") + rd("cirPWBQlyPremium") + rd("STQlyPremium")
                Else
                    xModalPremium = rd("BaseQlyPremium") + rd("AccQlyPremium") + rd("TRQlyPremium") + rd("CIRQlyPremium") + rd("cirPWBQlyPremium")
                End If
                xAnnualisedPremium = xModalPremium * 4

            ElseIf Mid(XMode, 1, 3) = "Mon" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = rd("BaseMlyORDPremium") + rd("AccMlyORDPremium") + rd("TRMlyORDPremium") + rd("CIRMlyORDPremium") + rd("cirPWBMlyORDPremium") + rd("STMlyORDPremium")
                Else
                    xModalPremium = rd("BaseMlyORDPremium") + rd("AccMlyORDPremium") + rd("TRMlyORDPremium") + rd("CIRMlyORDPremium") + rd("cirPWBMlyORDPremium")
                End If
                xAnnualisedPremium = xModalPremium * 12

            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = rd("BaseMlyECSPremium") + rd("AccMlyECSPremium") + rd("TRMlyECSPremium") + rd("CIRMlyECSPremium") + rd("cirPWBMlyECSPremium") + rd("STMlyECSPremium")
                Else
                    xModalPremium = rd("BaseMlyECSPremium") + rd("AccMlyECSPremium") + rd("TRMlyECSPremium") + rd("CIRMlyECSPremium") + rd("cirPWBMlyECSPremium")
                End If
                xAnnualisedPremium = xModalPremium * 12

            End If
            Dim xptr As Integer, xprpu As Double, BonusAmt As Double
            ' Paid-up and surrender values are based on completed years, which is the current year
            ' minus one.
            xptr = PoltermCtr - 1
            xprpu = 0
            BonusAmt = Math.Round(xbonusRate * xSA * xptr / 1000)
            FindPaidUpFactor(Val(rd("Plancode")), rd("Policyterm"), xptr)
            ' SA 100000 with a factor of 250 gives 25000 before the bonus is added.
            xprpu = Math.Round(xSA * PaidUpFactorMB / 1000)
            xprpu = xprpu + BonusAmt
            FindSVFactorEND(PoltermCtr - 1, rd("Policyterm"))
            xSV = Math.Round(xprpu * svfactor / 100)
            xLoan = xSV * 0.9
            ' Rounds the loan down to a multiple of 250. An SV of 10300 gives 9270, which becomes
            ' 9250.
            xLoan = xLoan - xLoan Mod 250
            ' No surrender value or loan is shown for the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If
            ' Pays 20% of SA in years 6, 11 and 16 only.
            If Not (PoltermCtr = 6 Or PoltermCtr = 11 Or PoltermCtr = 16) Then
                xSBMat = 0
            Else
                xSBMat = xSA * 0.2
            End If
            xmult = xsaMultiplier
            xNaturalRiskCover = (xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount)
            xAccidentRiskCover = xaccsa + xNaturalRiskCover


            Dim XTaxsaved As Double
            XTaxsaved = m.TaxSlabSaved

            ' Tax saving is dropped for mode S, for terms under 10 years, or when SA is less than
            ' ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                XTaxsaved = 0
            ElseIf rd("PolicyTerm") < 10 Then
                XTaxsaved = 0
            ElseIf (xSA / xAnnualisedPremium) < 10 Then
                XTaxsaved = 0
            End If
            Dim MPCov As Double
            MPCov = 0

            ' The premium is capped at 100000, so 150000 at a 30% slab saves 30000.
            MPCov = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(MPCov * XTaxsaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            Call WriteLineInCashFlowMB()
        End While


        con.Close()
        con.Dispose()
        con = Nothing
        command.Dispose()
        command = Nothing
        ' Moves age and year one past the last policy year to form the maturity row.
        xAge = xAge + 1
        xYear = xYear + 1
        ' Maturity pays SA plus bonus and FAB, less the 60% of SA already paid out as three 20%
        ' payouts.
        xSBMat = xSA + xBonusAmount + xFABamount - (xSA * 0.6)
        Call CommonMatRoutineMB()
    End Sub
End Class
