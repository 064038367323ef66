' Builds a year-by-year cash-flow projection from one row of inputtoPresentation, matched on both
' proposal serial numbers and the CSR number. Each pass of the loop works out one policy year:
' age, calendar year, modal and annualised premium, bonus, FAB, surrender value, loan, survival
' benefit, risk covers and tax saved. These results go into class-level fields, and
' WriteLineInCashFlowMB is then called to write that year's line. Helper routines hand back
' results through shared fields such as FABrate, PaidUpFactorMB and svfactor. After the loop, the
' values are moved one year on and CommonMatRoutineMB runs.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_108(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim cmd As OleDbCommand
        Dim Conn As OleDbConnection

        Dim SQLstr As String
        Dim MyReader As OleDbDataReader
        SQLstr = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Conn = New OleDbConnection(m.strConnXLDB)
        Try
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        cmd = New OleDbCommand(SQLstr, Conn)
        ' OleDb binds the ? placeholders by position, so these three AddWithValue calls must stay
        ' in the same order as the SQL. A Nothing serial number is sent as an empty string.
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@csrno", csrno)
        MyReader = cmd.ExecuteReader

        ' The return value of Read is not checked, and only the first matching row is used.
        MyReader.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        ' Policyterm is read again on every pass, so PoltermCtr runs from 1 up to the policy term,
        ' one pass per year.
        Do While PoltermCtr < MyReader("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xPolterm = MyReader("PolicyTerm")
            xPrmTerm = MyReader("PremiumTerm")
            xPlanCode = MyReader("PlanCode")
            xcsrno = MyReader("CSRNo")
            xpsrno1 = MyReader("psrno1")
            xpsrno2 = MyReader("psrno2")

            xSOcount = MyReader("SettlementOptionNumber")

            ' Age and year move on by the number of years already passed. For example, entry age
            ' 30 in year 3 gives 32. The year is taken from characters 7 to 10 of the DOC text.
            xAge = MyReader("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(CStr(MyReader("DOC")), 7, 4)) + (PoltermCtr - 1)
            xSA = MyReader("BaseSumAssured")

            ' Plan 88 multiplies sum assured by 2, plan 133 by 3, and every other plan by 1.
            If MyReader("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf MyReader("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If
            xbonusRate = MyReader("ProjectedBonusRate")
            ' Bonus builds up in a straight line. For example, a rate of 40 on SA 100000 in year 3
            ' gives 40*100000*3/1000 = 12000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            If PoltermCtr >= 15 Then
                FindFABrateSurabhi(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            ' xFABrate always takes FABrate, whatever the branch above set. FABrate was zeroed
            ' before the loop, so it stays 0 until year 15 unless FindFABrateSurabhi changes it.
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0

            xTRSA = MyReader("TermSumAssured")
            xCIRsa = MyReader("CIRSumAssured")

            XMode = MyReader("PremiumMode")
            Dim w As Integer
            w = 0
            ' w is the number of instalments per year. S is counted as 1, like Y.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                w = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                w = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                w = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                w = 12
            End If

            ' This uses xaccsa before it is refreshed below, so it takes last year's accident sum
            ' assured.
            Dim BaseAccPremium As Double = xaccsa / 1000 / w

            If xAge <= 70 Then
                xaccsa = MyReader("AccSumAssured")
            Else
                xaccsa = 0
            End If

            If PoltermCtr > MyReader("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0

            Else
                ' In the first year past age 70, the accident share is taken off the modal premium
                ' carried from the year before. xaccsa is then 0, so in later years nothing more
                ' is taken off.
                If xAge > 70 Then
                    xModalPremium = xModalPremium - BaseAccPremium
                    xAnnualisedPremium = Math.Round(xModalPremium * w)
                Else

                    If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = MyReader("BaseYlyPremium") + MyReader("AccYlyPremium") _
                                        + MyReader("TRYlyPremium") + MyReader("CIRYlyPremium") _
                                        + MyReader("CHLDPWBYlyPremium")
                        xAnnualisedPremium = xModalPremium

                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xModalPremium = MyReader("BaseHlyPremium") + MyReader("AccHlyPremium") _
                                        + MyReader("TRHlyPremium") _
                                        + MyReader("CIRHlyPremium") + MyReader("CHLDPWBHlyPremium")
                        xAnnualisedPremium = xModalPremium * 2
                    ElseIf Mid(XMode, 1, 1) = "Q" Then
                        xModalPremium = MyReader("BaseQlyPremium") + MyReader("AccQlyPremium") _
                                        + MyReader("TRQlyPremium") + MyReader("CIRQlyPremium") _
                                        + MyReader("CHLDPWBQlyPremium")
                        xAnnualisedPremium = xModalPremium * 4
                    ElseIf Mid(XMode, 1, 3) = "Mon" Then
                        xModalPremium = MyReader("BaseMlyORDPremium") + MyReader("AccMlyORDPremium") _
                      + MyReader("TRMlyORDPremium") + MyReader("CIRMlyORDPremium") _
                      + MyReader("CHLDPWBMlyORDPremium")
                        xAnnualisedPremium = xModalPremium * 12
                    ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                        xModalPremium = MyReader("BaseMlyECSPremium") + MyReader("AccMlyECSPremium") _
                       + MyReader("TRMlyECSPremium") + MyReader("CIRMlyECSPremium") _
                       + MyReader("CHLDPWBMlyECSPremium")
                        xAnnualisedPremium = xModalPremium * 12
                    End If
                End If
            End If
            Dim xsvendyear As Integer, xBonusAmountEnd As Double
            Dim xloandue As Double
            xsvendyear = PoltermCtr - 1
            xloandue = 0
            ' This is the bonus earned to the end of the previous year, and it feeds the surrender
            ' value.
            xBonusAmountEnd = Math.Round(xbonusRate * xSA * (PoltermCtr - 1) / 1000)
            FindPaidUpFactor(Val(MyReader("Plancode")), MyReader("Policyterm"), xsvendyear)
            xloandue = Math.Round(xSA * PaidUpFactorMB / 1000)
            xloandue = xloandue + xBonusAmountEnd
            FindSVFactorEND(PoltermCtr - 1, MyReader("Policyterm"))
            ' SV is loandue times svfactor percent.
            xSV = Math.Round(xloandue * svfactor / 100)
            xLoan = xSV * 0.9
            ' The loan is 90% of SV, rounded down to a multiple of 250. For example, SV 10100
            ' gives 9090, which becomes 9000.
            xLoan = xLoan - (xLoan Mod 250)

            ' No surrender value or loan is shown for the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If

            ' A survival benefit of 20% of SA is paid only in years 5, 9, 13, 16 and 19.
            If PoltermCtr <> 5 And PoltermCtr <> 9 And PoltermCtr <> 13 And PoltermCtr <> 16 And PoltermCtr <> 19 Then
                xSBMat = 0
            Else
                xSBMat = xSA * 0.2
            End If

            ' Extra cover grows by half the SA in each five-year band, and xmult records that
            ' band's factor. For example, year 12 with SA 100000 and multiplier 1 gives 100000 +
            ' TRSA + bonus + FAB + 100000.
            If PoltermCtr < 6 Then
                xNaturalRiskCover = xSA * xsaMultiplier _
                                  + xTRSA _
                                  + xBonusAmount _
                                  + xFABamount
                xmult = 1
            ElseIf PoltermCtr > 5 And PoltermCtr < 11 Then
                xNaturalRiskCover = xSA * xsaMultiplier _
                                  + xTRSA _
                                  + xBonusAmount _
                                  + xFABamount _
                                  + xSA / 2
                xmult = 1.5
            ElseIf PoltermCtr > 10 And PoltermCtr < 16 Then
                xNaturalRiskCover = xSA * xsaMultiplier _
                                  + xTRSA _
                                  + xBonusAmount _
                                  + xFABamount _
                                  + xSA
                xmult = 2
            ElseIf PoltermCtr > 15 And PoltermCtr < 21 Then
                xNaturalRiskCover = xSA * xsaMultiplier _
                                  + xTRSA _
                                  + xBonusAmount _
                                  + xFABamount _
                                  + xSA + xSA * 0.5
                xmult = 2.5
            ElseIf PoltermCtr > 20 Then
                xNaturalRiskCover = xSA * xsaMultiplier _
                                    + xTRSA _
                                    + xBonusAmount _
                                    + xFABamount _
                                    + xSA + xSA
                xmult = 3
            End If

            ' Accident sum assured is added only up to year 18. After that it is zeroed.
            If PoltermCtr <= 18 Then
                xAccidentRiskCover = xaccsa + xNaturalRiskCover
            Else
                xaccsa = 0
                xAccidentRiskCover = xNaturalRiskCover
            End If

            'Tax saved
            Dim TaxSaved As Double = m.TaxSlabSaved
            ' Tax saved is zero for mode S, for a term under 10, or where SA is less than 10 times
            ' the annualised premium. For example, SA 100000 against a premium of 12000 gives a
            ' ratio of 8.3, so it is zero.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSaved = 0
            ElseIf MyReader("PolicyTerm") < 10 Then
                TaxSaved = 0
            ElseIf (xSA / xAnnualisedPremium) < 10 Then
                TaxSaved = 0
            End If


            Dim xpremium As Double = 0
            ' Only up to 100000 of premium counts toward the tax saving.
            If xAnnualisedPremium <= 100000 Then
                xpremium = xAnnualisedPremium
            Else
                xpremium = 100000
            End If
            ZZtaxSaved = Math.Round(xpremium * TaxSaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            ' Writes this year's line from the fields set above.
            WriteLineInCashFlowMB()


        Loop

        Finally
        If MyReader IsNot Nothing Then MyReader.Close()
        Conn.Close()
        Conn.Dispose()
        Conn = Nothing
        If cmd IsNot Nothing Then cmd.Dispose()
        cmd = Nothing
        End Try

        ' After the loop, age and year point one year past the last policy year, for the maturity
        ' line.
        xAge = xAge + 1
        xYear = xYear + 1
        ' The maturity payout is the last year's accrued bonus plus its FAB amount.
        xSBMat = xBonusAmount + xFABamount

        CommonMatRoutineMB()

    End Sub
End Class
