' Builds a year-by-year cash-flow projection for one endowment presentation. It reads the single
' inputtoPresentation row matched by the two PSR numbers and the CSR number, then loops once per
' policy year. Each pass fills shared form-level fields (bonus, premiums, surrender value, loan,
' risk covers and tax saving) and calls WriteLineInCashFlowEND to emit that year. FindFABrate and
' FindSVFactorEND are called inside the loop, and svfactor is read back after FindSVFactorEND
' returns. xModalPremium is not reset each year, so a year that assigns it no new value keeps the
' previous year's value.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

#Region "GSF ENDOW"
    ''' <summary>
    ''' Only the first matching row is used. If no row matches, the Finally block still releases the
    ''' connection and the sub returns without calling CommonMatRoutine.
    ''' </summary>
    Private Sub GSF_ENDOW162S(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strSQL As String
        Dim cmdXL2 As OleDbCommand
        Dim conXL1 As OleDbConnection
        Dim drXL2 As OleDbDataReader
        Dim xTmp As Double
        Dim XMPs As Integer
        Dim xModalTotalPremium As Double
        Dim xTotalPrPaid As Double
        Dim xAnnualisedBasePrPC As Double
        Dim xSVtmp As Double

        ' OleDb placeholders are positional, so the parameters below must be added in the same
        ' order as the question marks.
        strSQL = "select * from inputtoPresentation where PSRNO1=?" & _
                    " and psrno2=? and csrno=?"

        conXL1 = New OleDbConnection(m.strConnXLDB)
        Try
        With conXL1
            If .State = ConnectionState.Closed Then .Open()
        End With
        cmdXL2 = New OleDbCommand(strSQL, conXL1)
        ' A Nothing argument becomes an empty string so that every placeholder gets a value.
        cmdXL2.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmdXL2.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmdXL2.Parameters.AddWithValue("@csrno", csrno)
        drXL2 = cmdXL2.ExecuteReader

        '-----------------------------------------------------------------------
        'initilise variables
        '------------------------------------------------------------------------
        If Not drXL2.Read() Then Exit Sub
        ' PoltermCtr is the 1-based policy year, and the loop ends after year Policyterm.
        PoltermCtr = 0 'initialise counter for cashflow

        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        Do While PoltermCtr < drXL2("Policyterm")
            PoltermCtr += 1
            xcsrno = drXL2("CSRNo")
            xpsrno1 = drXL2("psrno1")
            xpsrno2 = drXL2("psrno2")
            xSOcount = drXL2("SettlementOptionNumber")
            xAge = drXL2("EntryAge") + (PoltermCtr - 1)

            ' The calendar year is taken from characters 7 to 10 of DOC and advances by one each
            ' year. For example, DOC "15/04/2020" in year 3 gives 2022.
            xYear = Val(Mid(drXL2("DOC"), 7, 4)) + (PoltermCtr - 1)
            '-----------------------------------------------------------------------
            '  read values from DB into variables
            '------------------------------------------------------------------------

            xSA = drXL2("BaseSumAssured")
            xsaMultiplier = 1
            xbonusRate = drXL2("ProjectedBonusRate")

            ' Year 1 has no bonus. Years 2 to 5 accrue 50 per thousand for each completed year.
            ' From year 6, the first five years at 50 are added to the projected rate for each
            ' year beyond 5. For example, with SA 100000, rate 40 and year 7: 25000 plus 8000
            ' gives 33000.
            xBonusAmount = System.Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            If PoltermCtr = 1 Then '29.11.2019
                xbonusRate = 0
                xBonusAmount = 0
            ElseIf PoltermCtr < 6 And PoltermCtr > 1 Then
                xbonusRate = 50
                xBonusAmount = System.Math.Round(50 * xSA * (PoltermCtr - 1) / 1000)
            ElseIf PoltermCtr = 6 Then
                xbonusRate = drXL2("ProjectedBonusRate")
                xBonusAmount = System.Math.Round(50 * xSA * 5 / 1000 + xbonusRate * xSA / 1000)

            ElseIf PoltermCtr > 5 Then
                xbonusRate = drXL2("ProjectedBonusRate")
                xBonusAmount = System.Math.Round(50 * xSA * 5 / 1000 + xbonusRate * xSA * (PoltermCtr - 5) / 1000)

            End If 'changed on 18.06.2018 
            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA) ' changed from 15 to 10 28.07.2018 01.10.2018 changed from 10 to 15
            Else
                xFABrate = 0
            End If
            FABrate = 0
            xFABrate = FABrate

            xFABamount = System.Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = drXL2("TermSumAssured")
            xCIRsa = drXL2("CIRSumAssured")
            XMode = drXL2("PremiumMode")
            XMPs = 0

            ' XMPs is the number of payments per year, taken from the first letter of the mode.
            ' Single premium counts as one payment.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                XMPs = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                XMPs = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                XMPs = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                XMPs = 12
            End If

            ' xTmp is computed from xaccsa before xaccsa is reassigned below, so it uses the
            ' previous year's accident sum assured.
            xTmp = xaccsa / 1000 / XMPs
            ' Accident cover applies only up to age 70.
            If xAge <= 70 Then
                xaccsa = drXL2("AccSumAssured")
            Else
                xaccsa = 0
            End If

            xAnnualisedBasePrPC = drXL2("BaseSinglePremium") + drXL2("AccSinglePremium") + drXL2("TRSinglePremium") + drXL2("CIRSinglePremium")

            ' After the premium term no premium is due. Past age 70, the modal premium drops by
            ' xTmp each year. In single mode, the modal and annualised premiums both equal the sum
            ' of the four single premiums.
            If PoltermCtr > drXL2("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            ElseIf xAge > 70 Then
                xModalPremium = xModalPremium - xTmp
                xAnnualisedPremium = System.Math.Round(xModalPremium * XMPs)
            ElseIf Mid(XMode, 1, 1) = "S" Then
                xModalPremium = drXL2("BaseSinglePremium") + drXL2("AccSinglePremium") + drXL2("TRSinglePremium") + drXL2("CIRSinglePremium")
                xAnnualisedPremium = xModalPremium
            End If

            '-----------------------------------------------------------------------
            '  Calculate other values...
            '-----------------------------------------------------------------------
            xModalTotalPremium = 0
            xTotalPrPaid = 0
            xSVtmp = 0
            ' Surrender value and loan are computed only when the premium term is 1. Year 1 gives
            ' zero, and years 2 and 3 give 90% of the single premium. From year 4, accrued bonus
            ' times svfactor is added. The loan is 90% of the SV, cut down to a multiple of 250.
            ' For example, SV 54321 gives 48888.9, which becomes 48750.
            If Val(drXL2("PremiumTerm")) = 1 Then
                If PoltermCtr = 1 Then
                    xSV = 0
                    xLoan = 0
                    xSBMat = 0
                ElseIf PoltermCtr = 2 Or PoltermCtr = 3 Then
                    xSV = System.Math.Round(xAnnualisedBasePrPC * 0.9)
                    xLoan = xSV * 0.9         '25.07.2018
                    xLoan = xLoan - (xLoan Mod 250)   '25.07.2018
                ElseIf PoltermCtr = 4 Or PoltermCtr = 5 Then
                    xSV = System.Math.Round(xAnnualisedBasePrPC * 0.9)
                    xTotalPrPaid = 50 * xSA * (PoltermCtr - 1) / 1000
                    xModalTotalPremium = xTotalPrPaid

                    ' FindSVFactorEND is passed the number of completed years and sets svfactor,
                    ' which the next line reads.
                    FindSVFactorEND(PoltermCtr - 1, drXL2("PolicyTerm"))  ' changed from PoltermCtr on 24.10.2019
                    xSVtmp = xModalTotalPremium * svfactor / 100

                    xSV = xSV + xSVtmp
                    xLoan = System.Math.Round(xSV * 0.9)        '28.07.2018
                    xLoan = xLoan - (xLoan Mod 250)             '28.07.2018
                ElseIf PoltermCtr > 5 Then
                    xSV = System.Math.Round(xAnnualisedBasePrPC * 0.9)
                    xTotalPrPaid = 50 * xSA * 5 / 1000 + xSA * (PoltermCtr - 5) * xbonusRate / 1000
                    xModalTotalPremium = xTotalPrPaid

                    FindSVFactorEND(PoltermCtr - 1, drXL2("PolicyTerm"))  ' changed 13.06.2019 pol ctr -1
                    xSVtmp = xModalTotalPremium * svfactor / 100
                    xSV = System.Math.Round(xSV + xSVtmp)

                    xLoan = xSV * 0.9           '25.07.2018
                    xLoan = xLoan - (xLoan Mod 250) '25.07.2018

                End If
            End If


            ' Death cover is the base sum assured, term cover, accrued bonus and FAB added
            ' together. Accident cover adds the accident sum assured on top of that.
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim xTaxSaved As Double ' tax slabe
            Dim xAPPNF As Double   ' Annual premium not for 100000

            xTaxSaved = m.TaxSlabSaved

            If Mid(XMode, 1, 1) = "S" Then
                xTaxSaved = 0
            Else
                ' The tax saving is zero when the premium term is under 10 years or the sum
                ' assured is less than ten times the annualised premium.
                If drXL2("PremiumTerm") < 10 Then ''22/05/2024 5 min it be 10 yrs
                    xTaxSaved = 0
                ElseIf xSA / xAnnualisedPremium < 10 Then
                    xTaxSaved = 0
                End If
            End If


            xAPPNF = 0
            ' Premium counted for the tax saving is capped at 100000. For example, 120000 at 30%
            ' saves 30000, leaving a post-tax premium of 90000.
            xAPPNF = If((xAnnualisedPremium <= 100000), xAnnualisedPremium, 100000)

            ZZtaxSaved = System.Math.Round((xAPPNF * xTaxSaved / 100))
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            ' The plan fields are set before WriteLineInCashFlowEND, which reads these shared
            ' fields.
            xPlanCode = drXL2("plancode")
            xPolterm = drXL2("PolicyTerm")
            xPrmTerm = drXL2("PremiumTerm")
            WriteLineInCashFlowEND()

        Loop
        Finally
        '-----------------------------------------------------------------------
        '  release DB information
        '------------------------------------------------------------------------
        If drXL2 IsNot Nothing Then drXL2.Close()
        ' The connection is closed and disposed on every path, including the early exit.
        conXL1.Close()
        conXL1.Dispose()
        conXL1 = Nothing
        If cmdXL2 IsNot Nothing Then cmdXL2.Dispose()
        cmdXL2 = Nothing
        End Try

        ' CommonMatRoutine runs only after the loop has covered every policy year.
        CommonMatRoutine()
    End Sub
#End Region
End Class
