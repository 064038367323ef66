' Builds a year-by-year cash-flow projection from one row of inputtoPresentation, chosen by
' psrno1, psrno2 and csrno, then appends a maturity row to CashFlowSheet. The loop runs once per
' policy year. Each pass fills class-level fields (age, year, premiums, bonus, surrender value,
' loan, survival benefit, tax saving, risk covers) and then calls WriteLineInCashFlowEND168.
' Surrender values depend on FindSVFactorEND setting the shared svfactor before it is read. After
' the loop, a second connection inserts one row that carries only the maturity amount and
' identifying values.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.Odbc
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_ENDOW168R(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        Dim cmdChildname As OleDbCommand
        Dim cmdinsertcashflow As OleDbCommand
        Dim connName As OleDbConnection
        Dim connins As OleDbConnection
        Dim rsChild As OleDbDataReader
        Dim stSQL As String
        Dim stSQL1 As String

        Dim Frequency As Integer
        Dim xAccidentcalc As Double
        Dim xGSBE As Double
        Dim xTotalBonus As Double

        stSQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno & ""

        connName = New OleDbConnection(m.strConnXLDB)
        If connName.State = ConnectionState.Closed Then
            connName.Open()
        End If

        cmdChildname = New OleDbCommand(stSQL, connName)
        cmdChildname.Parameters.AddWithValue("?", If(psrno1, ""))
        cmdChildname.Parameters.AddWithValue("?", If(psrno2, ""))

        rsChild = cmdChildname.ExecuteReader

        rsChild.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        ' Runs Policyterm times, with PoltermCtr counting 1, 2, … Policyterm. Every pass reads the
        ' same single row fetched above.
        While PoltermCtr < rsChild.Item("Policyterm")

            PoltermCtr = PoltermCtr + 1

            xcsrno = rsChild.Item("CSRNo")
            xpsrno1 = rsChild.Item("psrno1")
            xpsrno2 = rsChild.Item("psrno2")

            xSOcount = rsChild.Item("SettlementOptionNumber")


            ' Age and calendar year advance one per pass, so EntryAge 30 gives 32 on the third
            ' pass. The year is taken from characters 7 to 10 of DOC, so DOC must be text laid out
            ' with the four-digit year there.
            xAge = rsChild.Item("EntryAge") + (PoltermCtr - 1)
            xYear = Math.Round(Val(Mid(rsChild.Item("DOC"), 7, 4)) + (PoltermCtr - 1))

            xSA = rsChild.Item("BaseSumAssured")

            xsaMultiplier = 1

            xbonusRate = rsChild.Item("ProjectedBonusRate")
            ' Bonus accrues linearly per thousand of sum assured: rate 50 on 100000 in year 5
            ' gives 50*100000*5/1000 = 25000. The FAB amount below is not multiplied by the year
            ' count.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            FABrate = rsChild.Item("Projectedfab")

            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = 0
            xlaAmount = 0

            xTRSA = rsChild.Item("TermSumAssured")
            xCIRsa = rsChild.Item("CIRSumAssured")
            XMode = rsChild.Item("PremiumMode")

            Frequency = 0

            ' Only the first letter of PremiumMode is tested, so Y and S both mean one payment a
            ' year. Any other letter leaves Frequency at 0.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                Frequency = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                Frequency = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                Frequency = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                Frequency = 12
            End If


            ' This runs before xaccsa is refreshed below, so it uses the accident sum assured left
            ' from the previous pass, per thousand and per instalment.
            xAccidentcalc = xaccsa / 1000 / Frequency

            If CDbl(xAge) <= 70 Then
                xaccsa = rsChild.Item("AccSumAssured")
            Else
                xaccsa = 0
            End If

            ' Sums the modal base, accident, term, CIR and CIR-PWB premiums and scales them by
            ' instalments per year. The five-character M-ECS test precedes the Mon test, so each
            ' monthly variant reads its own columns.
            If Mid(XMode, 1, 1) = "Y" Then
                xAnnualisedPremium = rsChild.Item("BaseYlyPremium") + rsChild.Item("AccYlyPremium") + rsChild.Item("TRYlyPremium") _
                + rsChild.Item("CIRYlyPremium") + rsChild.Item("CIRPWBYlyPremium")
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xAnnualisedPremium = rsChild.Item("BaseHlyPremium") + rsChild.Item("AccHlyPremium") + rsChild.Item("TRHlyPremium") _
                 + rsChild.Item("CIRHlyPremium") + rsChild.Item("CIRPWBHlyPremium")
                xAnnualisedPremium = xAnnualisedPremium * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xAnnualisedPremium = rsChild.Item("BaseQlyPremium") + rsChild.Item("AccQlyPremium") + rsChild.Item("TRQlyPremium") _
                 + rsChild.Item("CIRQlyPremium") + rsChild.Item("CIRPWBQlyPremium")
                xAnnualisedPremium = xAnnualisedPremium * 4
            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                xAnnualisedPremium = rsChild.Item("BaseMlyECSPremium") + rsChild.Item("AccMlyECSPremium") + rsChild.Item("TRMlyECSPremium") _
                 + rsChild.Item("CIRMlyECSPremium") + rsChild.Item("CIRPWBMlyECSPremium")
                xAnnualisedPremium = xAnnualisedPremium * 12
            ElseIf Mid(XMode, 1, 3) = "Mon" Then
                xAnnualisedPremium = rsChild.Item("BaseMlyORDPremium") + rsChild.Item("AccMlyORDPremium") + rsChild.Item("TRMlyORDPremium") _
                 + rsChild.Item("CIRMlyORDPremium") + rsChild.Item("CIRPWBMlyORDPremium")
                xAnnualisedPremium = xAnnualisedPremium * 12
            End If

            ' After the premium term, both premium figures are zero. Within it, past age 70, the
            ' accident charge is removed from xModalPremium, a shared field this method otherwise
            ' only zeroes, and the annual figure is rebuilt from it.
            If PoltermCtr > rsChild.Item("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else

                If xAge > 70 Then
                    xModalPremium = xModalPremium - xAccidentcalc
                    xAnnualisedPremium = Math.Round(xModalPremium * Frequency)
                End If

            End If

            xTotalBonus = 0
            xGSBE = 0

            ' Surrender value, loan and survival benefit are set only when PremiumTerm exceeds 1.
            ' Policy years 1 and 2 get zero for all three.
            If Val(rsChild.Item("PremiumTerm")) > 1 Then
                If PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 2 Then
                    xSV = 0
                    xLoan = 0
                    xSBMat = 0
                ElseIf PoltermCtr > 3 And PoltermCtr < Val(rsChild.Item("Policyterm") - 2) Then


                    ' The base is the paid-up share of SA plus accrued bonus. With SA 100000,
                    ' premium term 10, rate 50 and year 5: 4*100000/10 = 40000, plus
                    ' 4*100000*50/1000 = 20000, gives 60000. An svfactor of 30 then yields 18000.
                    xGSBE = If(PoltermCtr - 1 < Val(rsChild.Item("Premiumterm")), (PoltermCtr - 1) * xSA / Val(rsChild.Item("Premiumterm")), xSA)
                    xTotalBonus = xSA * (PoltermCtr - 1) * xbonusRate / 1000

                    xGSBE = xGSBE + xTotalBonus

                    ' Called only for its effect on the shared svfactor, so the call must stay
                    ' ahead of the lines that read it.
                    FindSVFactorEND((PoltermCtr - 1), rsChild.Item("PolicyTerm"))

                    Dim xGSV As Double
                    xGSV = xGSBE * svfactor / 100
                    xSV = Math.Round(xGSV)

                    ' The loan is 90% of surrender value, rounded down to a multiple of 250. For
                    ' example, 18000 gives 16200, and 16200 Mod 250 = 200 leaves 16000.
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)

                ElseIf PoltermCtr = Val(rsChild.Item("Policyterm") - 2) Then

                    xGSBE = If(PoltermCtr - 1 < Val(rsChild.Item("Premiumterm")), (PoltermCtr - 1) * xSA / Val(rsChild.Item("Premiumterm")), xSA)
                    xTotalBonus = xSA * (PoltermCtr - 1) * xbonusRate / 1000

                    xGSBE = xGSBE + xTotalBonus

                    FindSVFactorEND((PoltermCtr - 1), rsChild.Item("PolicyTerm"))

                    Dim xGSV As Double
                    xGSV = xGSBE * svfactor / 100
                    xSV = Math.Round(xGSV)

                    ' In the third-last year a survival benefit of 20% of SA falls due and is
                    ' taken off the surrender value. The next two years subtract two and three
                    ' such payments, no loan is offered, and the final year counts bonus over the
                    ' full PoltermCtr years.
                    xSBMat = xSA * 0.2
                    xSV = xSV - xSBMat
                    xLoan = 0
                ElseIf PoltermCtr = Val(rsChild.Item("Policyterm") - 1) Then

                    xGSBE = If(PoltermCtr - 1 < Val(rsChild.Item("Premiumterm")), (PoltermCtr - 1) * xSA / Val(rsChild.Item("Premiumterm")), xSA)
                    xTotalBonus = xSA * (PoltermCtr - 1) * xbonusRate / 1000

                    xGSBE = xGSBE + xTotalBonus

                    FindSVFactorEND((PoltermCtr - 1), rsChild.Item("PolicyTerm"))

                    Dim xGSV As Double
                    xGSV = xGSBE * svfactor / 100
                    xSV = Math.Round(xGSV)

                    xSBMat = xSA * 0.2
                    xSV = xSV - (xSBMat * 2)
                    xLoan = 0

                ElseIf PoltermCtr = Val(rsChild.Item("Policyterm")) Then

                    xGSBE = If(PoltermCtr - 1 < Val(rsChild.Item("Premiumterm")), (PoltermCtr - 1) * xSA / Val(rsChild.Item("Premiumterm")), xSA)
                    xTotalBonus = xSA * (PoltermCtr) * xbonusRate / 1000

                    xGSBE = xGSBE + xTotalBonus

                    FindSVFactorEND((PoltermCtr - 1), rsChild.Item("PolicyTerm"))

                    Dim xGSV As Double
                    xGSV = xGSBE * svfactor / 100
                    xSV = Math.Round(xGSV)

                    xSBMat = xSA * 0.2
                    xSV = xSV - (xSBMat * 3)
                    xLoan = 0

                End If
            End If

            ' Accident cover adds the accident sum assured, which is zero past age 70, to the base
            ' plus term cover.
            xNaturalRiskCover = xSA + xTRSA
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim TaxSaved As Double = m.TaxSlabSaved
            ' No tax saving is shown for modes starting with S, for policy terms under 10, or when
            ' SA is less than ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSaved = 0
            ElseIf rsChild.Item("PolicyTerm") < 10 Then
                TaxSaved = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                TaxSaved = 0
            End If

            Dim RatelessonAP As Double = 0
            ' The premium eligible for the slab rate is capped at 100000. A 120000 premium at 30
            ' saves 30000, leaving 90000 as the post-tax premium.
            If 100000 >= xAnnualisedPremium Then RatelessonAP = xAnnualisedPremium Else RatelessonAP = 100000

            ZZtaxSaved = Math.Round(RatelessonAP * TaxSaved / 100) 'TaxSavedSect80C
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = rsChild.Item("plancode")
            xPolterm = rsChild.Item("PolicyTerm")
            xPrmTerm = rsChild.Item("PremiumTerm")
            WriteLineInCashFlowEND168()

        End While

        connName.Close()
        connName.Dispose()
        connName = Nothing
        cmdChildname.Dispose()
        cmdChildname = Nothing

        ' The extra row stands for the year after the term, so age and year step once more. The
        ' maturity amount is 40% of SA plus the last pass's bonus and FAB. With SA 100000, bonus
        ' 25000 and FAB 2000 it is 67000.
        xAge = xAge + 1
        xYear = xYear + 1
        xSBMat = xSA * 0.4 + xBonusAmount + xFABamount

        stSQL1 = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"

        stSQL1 = stSQL1 & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover,xpolterm, xprmterm, xplancode)values("

        ' OleDb binds ? placeholders by position: the two proposal keys fill the first two and the
        ' plan code the last. The AddWithValue calls below must keep that order. The other columns
        ' are literal text, mostly zeros, with the mode written as a quoted '0'.
        stSQL1 = stSQL1 & "?,?," & _
               xcsrno & "," & _
               xAge & "," & _
               xYear & "," & _
               0 & "," & _
               0 & "," & _
               0 & ","

        stSQL1 = stSQL1 & 0 & "," & _
               0 & "," & _
               0 & ",0,0," & _
               0 & "," & _
               0 & "," & _
               0 & ",'" & _
               0 & "'," & _
               0 & "," & _
               0 & ",0,0," & _
               0 & "," & _
               0 & "," & _
               xSBMat & "," & _
               0 & "," & _
               0 & "," & _
               xPolterm & "," & _
               xPrmTerm & ",?)"

        ' The insert opens its own connection because the reading connection was closed after the
        ' loop.
        connins = New OleDbConnection(m.strConnXLDB)
        If connins.State = ConnectionState.Closed Then
            connins.Open()
        End If

        cmdinsertcashflow = New OleDbCommand(stSQL1, connins)
        cmdinsertcashflow.Parameters.AddWithValue("?", If(xpsrno1, ""))
        cmdinsertcashflow.Parameters.AddWithValue("?", If(xpsrno2, ""))
        cmdinsertcashflow.Parameters.AddWithValue("?", If(xPlanCode, ""))
        cmdinsertcashflow.ExecuteNonQuery()


        connins.Close()
        connins.Dispose()
        connins = Nothing
        cmdinsertcashflow.Dispose()
        cmdinsertcashflow = Nothing
    End Sub
End Class
