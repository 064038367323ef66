' Builds a year-by-year cash-flow projection for one policy. One row of inputtoPresentation,
' selected by the two proposal numbers and csrno, is read. The loop then walks each policy year,
' computing age, calendar year, premiums, bonus, surrender and loan values, risk covers and tax
' saving into shared class fields. WriteLineInCashFlowMB is called once per year to emit those
' fields, so every field it reads must be set before that call. After the loop, age and year step
' past the last policy year, and the maturity amount is set before CommonMatRoutineMB runs.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' psrno1, psrno2 and csrno together pick the input row, and results are left in class-level
    ''' fields rather than returned.
    ''' </summary>
    Private Sub GSF_821(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        Dim mySQL As String
        Dim myCmd As OleDbCommand
        Dim myReader As OleDbDataReader
        Dim myConn As OleDbConnection
        mySQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        myConn = New OleDbConnection(m.strConnXLDB)
        If myConn.State = ConnectionState.Closed Then
            myConn.Open()
        End If
        myCmd = New OleDbCommand(mySQL, myConn)
        ' OleDb binds ? placeholders by position, so these three additions must stay in the same
        ' order as the WHERE clause.
        myCmd.Parameters.AddWithValue("?", psrno1)
        myCmd.Parameters.AddWithValue("?", psrno2)
        myCmd.Parameters.AddWithValue("?", csrno)
        myReader = myCmd.ExecuteReader
        Try
        ' If no row matches, the first field read below throws, and the Finally block still
        ' releases the reader and connection.
        myReader.Read()
        ' The year counter and rates start at zero on each call, so values from an earlier
        ' presentation don't carry over.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        ' One pass per policy year, with PoltermCtr running from 1 to PolicyTerm.
        Do While PoltermCtr < myReader("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xPolterm = myReader("PolicyTerm")
            xPrmTerm = myReader("PremiumTerm")
            xPlanCode = myReader("PlanCode")
            xcsrno = myReader("CSRNo")
            xpsrno1 = myReader("psrno1")
            xpsrno2 = myReader("psrno2")
            xSOcount = myReader("SettlementOptionNumber")
            xAge = myReader("EntryAge") + (PoltermCtr - 1)
            ' DOC is taken as text with the year at characters 7 to 10, e.g. "15/03/2020" gives
            ' 2020, so policy year 3 shows 2022.
            xYear = Val(Mid(myReader("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = myReader("BaseSumAssured")
            ' The death cover multiple of sum assured is 2 for plan 88, 3 for plan 133 and 1
            ' otherwise.
            If myReader("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf myReader("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else : xsaMultiplier = 3
            End If
            xbonusRate = myReader("ProjectedBonusRate")
            ' Accrued bonus is the rate per 1000 of sum assured times the years completed: rate
            ' 40, SA 100000 and year 5 give 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            ' The FAB rate is only looked up from year 15 onward.
            If PoltermCtr >= 15 Then
                FindFABrateMB(PoltermCtr, xSA)
            Else : xFABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round((xSA * FABrate) / 1000)

            xlaRate = 0
            xlaAmount = 0
            xTRSA = myReader("TermSumAssured")
            xCIRsa = myReader("CIRSumAssured")

            XMode = myReader("PremiumMode")
            Dim month As Integer = 0

            ' month is the number of instalments per year. S counts like Y and gives 1, and both
            ' monthly kinds, Mon and M-ECS, start with M and give 12.
            If (Mid(XMode, 1, 1) = "Y") Or (Mid(XMode, 1, 1) = "S") Then
                month = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                month = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                month = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                month = 12
            End If

            Dim xaccmly As Double
            xaccmly = xaccsa / 1000 / month


            If xAge <= 70 Then
                xaccsa = myReader("AccSumAssured")
            Else : xaccsa = 0
            End If


            ' No premium is due after the premium term. Beyond age 70, the previous modal premium
            ' is reduced by the accident rider's per-instalment share.
            If PoltermCtr > myReader("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            ElseIf xAge > 70 Then
                xModalPremium = xModalPremium - xaccmly
                xAnnualisedPremium = Math.Round(xModalPremium * month)
            ElseIf Mid(XMode, 1, 1) = "Y" Then
                ' The ST component is added only in the first policy year.
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = myReader("BaseYlyPremium") + myReader("AccYlyPremium") + myReader("TRYlyPremium") + myReader("CIRYlyPremium") + myReader("cirPWBYlyPremium") + myReader("STYlyPremium")
                Else
                    xModalPremium = myReader("BaseYlyPremium") + myReader("AccYlyPremium") + myReader("TRYlyPremium") + myReader("CIRYlyPremium") + myReader("cirPWBYlyPremium")
                End If
                xAnnualisedPremium = xModalPremium
            ElseIf Mid(XMode, 1, 1) = "H" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = myReader("BaseHlyPremium") + myReader("AccHlyPremium") + myReader("TRHlyPremium") + myReader("CIRHlyPremium") + myReader("cirPWBHlyPremium") + myReader("STHlyPremium")
                Else
                    xModalPremium = myReader("BaseHlyPremium") + myReader("AccHlyPremium") + myReader("TRHlyPremium") + myReader("CIRHlyPremium") + myReader("cirPWBHlyPremium")
                End If
                xAnnualisedPremium = xModalPremium * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = myReader("BaseQlyPremium") + myReader("AccQlyPremium") + myReader("TRQlyPremium") + myReader("CIRQlyPremium") + myReader("cirPWBQlyPremium") + myReader("STQlyPremium")
                Else
                    xModalPremium = myReader("BaseQlyPremium") + myReader("AccQlyPremium") + myReader("TRQlyPremium") + myReader("CIRQlyPremium") + myReader("cirPWBQlyPremium")
                End If

                xAnnualisedPremium = xModalPremium * 4
            ElseIf Mid(XMode, 1, 3) = "Mon" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = myReader("BaseMlyORDPremium") + myReader("AccMlyORDPremium") + myReader("TRMlyORDPremium") + myReader("CIRMlyORDPremium") + myReader("cirPWBMlyORDPremium") + myReader("STMlyORDPremium")
                Else
                    xModalPremium = myReader("BaseMlyORDPremium") + myReader("AccMlyORDPremium") + myReader("TRMlyORDPremium") + myReader("CIRMlyORDPremium") + myReader("cirPWBMlyORDPremium")
                End If
                xAnnualisedPremium = xModalPremium * 12
            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                If CStr(PoltermCtr) = "1" Then
                    xModalPremium = myReader("BaseMlyECSPremium") + myReader("AccMlyECSPremium") + myReader("TRMlyECSPremium") + myReader("CIRMlyECSPremium") + myReader("cirPWBMlyECSPremium") + myReader("STMlyECSPremium")
                Else
                    xModalPremium = myReader("BaseMlyECSPremium") + myReader("AccMlyECSPremium") + myReader("TRMlyECSPremium") + myReader("CIRMlyECSPremium") + myReader("cirPWBMlyECSPremium")
                End If
                xAnnualisedPremium = xModalPremium * 12
            End If
            Dim xpol As Integer
            xpol = PoltermCtr - 1
            Dim xSC As Double
            xSC = 0
            Dim xBon1 As Double
            ' This is the bonus through the previous completed year, which is added to the paid-up
            ' value to form the surrender base.
            xBon1 = Math.Round(xbonusRate * xSA * (PoltermCtr - 1) / 1000)
            FindPaidUpFactor(Val(myReader("Plancode")), myReader("Policyterm"), xpol)
            ' PaidUpFactorMB is applied per 1000 of sum assured, looked up by plan, term and
            ' completed years.
            xSC = Math.Round(xSA * PaidUpFactorMB / 1000) ' Paid Up Value
            xSC = xSC + xBon1
            FindSVFactorEND(PoltermCtr - 1, myReader("Policyterm"))
            ' svfactor is applied as a percentage of the paid-up value plus bonus.
            xSV = Math.Round(xSC * svfactor / 100)
            xLoan = xSV * 0.9
            ' The loan is 90% of the surrender value rounded down to a multiple of 250: SV 10100
            ' gives 9090, less 90, so 9000.
            xLoan = xLoan - (xLoan Mod 250)
            ' There is no surrender or loan value in the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If

            ' A survival benefit of 15% of sum assured is paid in years 6, 11, 16 and 21.
            If (PoltermCtr = 6) Or (PoltermCtr = 11) Or (PoltermCtr = 16) Or (PoltermCtr = 21) Then
                xSBMat = xSA * 0.15
            Else : xSBMat = 0
            End If
            xmult = xsaMultiplier
            ' Death cover is the multiplied sum assured plus term rider cover, accrued bonus and
            ' FAB, and accident cover adds the accident sum assured on top.
            xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim sat As Double
            sat = m.TaxSlabSaved
            ' The tax rate is dropped for S mode, for terms under 10 years, or when the sum
            ' assured is under ten times the annual premium.
            If Mid(XMode, 1, 1) = "S" Then
                sat = 0
            ElseIf myReader("PolicyTerm") < 10 Then
                sat = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                sat = 0
            End If
            Dim taxableIncome As Double
            taxableIncome = 0
            ' The deductible premium is capped at 100000: a premium of 50000 at a 30% slab saves
            ' 15000, leaving a net 35000.
            If xAnnualisedPremium <= 100000 Then
                taxableIncome = xAnnualisedPremium
            Else
                taxableIncome = 100000
            End If
            ZZtaxSaved = Math.Round(taxableIncome * sat / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            ' Emits this year's row from the fields set above.
            Call WriteLineInCashFlowMB()

        Loop
        Finally
        myReader.Close()
        myConn.Close()
        myConn.Dispose()
        myConn = Nothing
        myCmd.Dispose()
        myCmd = Nothing
        End Try
        ' Age and year move one past the last policy year for the maturity row.
        xAge = xAge + 1
        xYear = xYear + 1

        ' The 0.6 matches the four 15% survival payouts already made, so maturity pays sum assured
        ' plus bonus and FAB less those payouts.
        xSBMat = xSA + xBonusAmount + xFABamount - (xSA * 0.6)
        Call CommonMatRoutineMB()
    End Sub
End Class
