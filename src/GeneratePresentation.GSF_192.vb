' Builds a year-by-year cash-flow projection for one policy row read from inputtoPresentation by
' psrno1, psrno2 and csrno. For each policy year it fills class-level x-prefixed fields (age,
' calendar year, bonus, FAB, premiums, survival benefit, surrender value, loan, risk covers,
' premium after tax) and then calls WriteLineInCashFlowMB, so those fields hold the current year's
' values at that call. FindFABrateMB, FindPaidUpFactor and FindSVFactorEND are called just before
' FABrate, PaidUpFactorMB and svfactor are read. After the loop it moves age and year on by one,
' puts the maturity amount in xSBMat and calls CommonMatRoutineMB.
Imports System.Data.OleDb
Imports System.Data.SQLite

Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_192(psrno1 As String, psrno2 As String, csrno As Integer)
        Dim sqlStr As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim conx As OleDbConnection
        conx = New OleDbConnection(m.strConnXLDB)
        If conx.State = ConnectionState.Closed Then conx.Open()
        Dim cmdx As OleDbCommand
        cmdx = New OleDbCommand(sqlStr, conx)
        ' OleDb parameters are positional, so these three must be added in the same order as the ?
        ' marks in sqlStr.
        cmdx.Parameters.AddWithValue("?", psrno1)
        cmdx.Parameters.AddWithValue("?", psrno2)
        cmdx.Parameters.AddWithValue("?", csrno)
        Dim drx As OleDbDataReader = Nothing
        Dim AccumulateFABamount As Double
        Try
        drx = cmdx.ExecuteReader
        ' Only the first matching row is read; every year of the projection is derived from that
        ' one row.
        drx.Read()

        ' PoltermCtr is the 1-based policy year, raised at the top of each pass, so the loop runs
        ' once per year of Policyterm.
        PoltermCtr = 0
        '-----------------------------------------------------------
        xbonusRate = 0
        xFABrate = 0
        ' FABrate is reset here and refreshed in this method only by the call from year 15 onward,
        ' so earlier years get an FAB amount of 0.
        FABrate = 0
        AccumulateFABamount = 0
        Dim yr As Integer
        Dim PUPCSM As Double
        Dim cfa As Double

        While (PoltermCtr < drx("Policyterm"))

            '---------------------------------------------------------------------
            'Sr. No. 1: Start of Year / Age / PolicyYear / SumAssured
            '-----------------------------------------------------------------------
            PoltermCtr = PoltermCtr + 1
            xPolterm = drx("PolicyTerm")
            xPrmTerm = drx("PremiumTerm")
            xPlanCode = drx("PlanCode")
            xcsrno = drx("CSRNo")
            xpsrno1 = drx("psrno1")
            xpsrno2 = drx("psrno2")

            xSOcount = drx("SettlementOptionNumber")
            ' Age and calendar year grow with the year count; characters 7 to 10 of DOC are taken
            ' as the starting year.
            xAge = drx("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(drx("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = drx("BaseSumAssured")
            xsaMultiplier = 1

            xbonusRate = drx("ProjectedBonusRate")
            ' Bonus accrues for every year so far: rate 40, sum assured 100000, year 3 gives
            ' 40*100000*3/1000 = 12000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            If PoltermCtr >= 15 Then ' From 15th Year
                FindFABrateMB(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0

            xTRSA = drx("TermSumAssured")
            xCIRsa = drx("CIRSumAssured")

            XMode = drx("PremiumMode")

            ' Factor is payments per year taken from the first letter of the mode: Y or S 1, H 2,
            ' Q 4, M 12, anything else 0.
            Dim XModeFactor As Integer = 0
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                XModeFactor = 1
            Else
                If Mid(XMode, 1, 1) = "H" Then
                    XModeFactor = 2
                Else
                    If Mid(XMode, 1, 1) = "Q" Then
                        XModeFactor = 4
                    Else
                        If Mid(XMode, 1, 1) = "M" Then
                            XModeFactor = 12
                        End If
                    End If
                End If
            End If
            Dim quot As Double
            ' quot is computed before xaccsa is updated below, so it uses the accident sum assured
            ' left from the previous year.
            quot = xaccsa / 1000 / XModeFactor

            '---------------------------------------------------------------------
            'Sr. No. 2: Accident Benefit
            '---------------------------------------------------------------------

            If xAge <= 70 Then
                xaccsa = drx("AccSumAssured")
            Else
                xaccsa = 0
            End If


            '---------------------------------------------------------------------
            'Sr. No. 3: Modal / Annualised Premium
            '---------------------------------------------------------------------

            If PoltermCtr > drx("PremiumTerm") Then 'Premium Holiday
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                If xAge > 70 Then 'After 70 years
                    ' In the first year past age 70, quot still holds last year's accident cover
                    ' share (AccSumAssured 100000, yearly mode: 100), which is taken off once;
                    ' from then on xaccsa is 0, so quot is 0 and the premium stays put.
                    xModalPremium = xModalPremium - quot
                    xAnnualisedPremium = Math.Round(xModalPremium * XModeFactor)
                Else  'Age 70 or less
                    If Mid(XMode, 1, 1) = "Y" Then
                        ' Only the yearly mode adds STYlyPremium; the other modes sum five
                        ' components.
                        xModalPremium = drx("BaseYlyPremium") + drx("AccYlyPremium") + drx("TRYlyPremium") + drx("CIRYlyPremium") + drx("cirPWBYlyPremium") + drx("STYlyPremium")

                        xAnnualisedPremium = xModalPremium
                    Else
                        If Mid(XMode, 1, 1) = "H" Then
                            xModalPremium = drx("BaseHlyPremium") + drx("AccHlyPremium") + drx("TRHlyPremium") + drx("CIRHlyPremium") + drx("cirPWBHlyPremium")
                            xAnnualisedPremium = xModalPremium * 2
                        Else
                            If Mid(XMode, 1, 1) = "Q" Then
                                xModalPremium = drx("BaseQlyPremium") + drx("AccQlyPremium") + drx("TRQlyPremium") + drx("CIRQlyPremium") + drx("cirPWBQlyPremium")
                                xAnnualisedPremium = xModalPremium * 4
                            Else
                                ' Both monthly variants have factor 12 from the first letter; the
                                ' full prefix picks the ordinary or ECS premium columns, and an
                                ' unmatched mode leaves last year's premiums in place.
                                If Mid(XMode, 1, 3) = "Mon" Then
                                    xModalPremium = drx("BaseMlyORDPremium") + drx("AccMlyORDPremium") + drx("TRMlyORDPremium") + drx("CIRMlyORDPremium") + drx("cirPWBMlyORDPremium")
                                    xAnnualisedPremium = xModalPremium * 12
                                Else
                                    If Mid(XMode, 1, 5) = "M-ECS" Then
                                        xModalPremium = drx("BaseMlyECSPremium") + drx("AccMlyECSPremium") + drx("TRMlyECSPremium") + drx("CIRMlyECSPremium") + drx("cirPWBMlyECSPremium")
                                        xAnnualisedPremium = xModalPremium * 12
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End If


            '-----------------------------------------------------------------------
            'Sr. No. 5: Surrender Value
            '-----------------------------------------------------------------------

            yr = PoltermCtr - 1
            PUPCSM = 0
            ' Paid-up value uses bonus for completed years only (yr = year - 1) plus sum assured
            ' times PaidUpFactorMB per thousand.
            cfa = Math.Round(xbonusRate * xSA * yr / 1000)
            FindPaidUpFactor(Val(drx("Plancode")), drx("Policyterm"), yr)
            PUPCSM = Math.Round(xSA * PaidUpFactorMB / 1000)
            PUPCSM = PUPCSM + cfa

            ' Survival benefit of 20% of sum assured is paid in years 6 and 11, and also in 16
            ' unless the term is 15; each payment is added to AccumulateFABamount so it can be
            ' taken off the maturity amount.
            If xPolterm = 15 Then
                If PoltermCtr <> 6 And PoltermCtr <> 11 Then
                    xSBMat = 0.0
                Else
                    xSBMat = 0.20 * xSA
                    AccumulateFABamount = AccumulateFABamount + xSBMat
                End If
            Else
                If PoltermCtr <> 6 And PoltermCtr <> 11 And PoltermCtr <> 16 Then
                    xSBMat = 0.0
                Else
                    xSBMat = 0.20 * xSA
                    AccumulateFABamount = AccumulateFABamount + xSBMat
                End If
            End If

            FindSVFactorEND(PoltermCtr - 1, drx("Policyterm"))

            ' The survival benefit of the year is taken off the paid-up value before svfactor (a
            ' percentage) is applied.
            xSV = Math.Round((PUPCSM - xSBMat) * svfactor / 100)
            xLoan = xSV * 0.9
            ' Loan is 90% of surrender value rounded down to a multiple of 250: SV 10100 gives
            ' 9090, less 90, so 9000.
            xLoan = xLoan - (xLoan Mod 250)
            If xSV < 1 Then
                xSV = 0
                xLoan = 0
            End If
            ' No surrender value or loan is shown in the first three years.
            If PoltermCtr < 4 Then xSV = 0 : xLoan = 0

            '-----------------------------------------------------------------------
            'Sr. No. 6: Multiplier
            '-----------------------------------------------------------------------
            xmult = xsaMultiplier

            '-----------------------------------------------------------------------
            'Sr. No. 7: Attached Risk Cover
            '-----------------------------------------------------------------------
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            '-----------------------------------------------------------------------
            'Sr. No. 8 : Modal & Annualised Premium W.T. Tax
            '-----------------------------------------------------------------------
            Dim TaxSavedx As Double = m.TaxSlabSaved
            ' Tax saving at m.TaxSlabSaved applies unless the mode starts with S, the term is
            ' under 10, or sum assured is under 10 times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSavedx = 0
            Else
                If drx("PolicyTerm") < 10 Then
                    TaxSavedx = 0
                Else
                    If xSA / xAnnualisedPremium < 10 Then
                        TaxSavedx = 0
                    End If
                End If
            End If
            Dim xabx As Double
            xabx = 0
            ' Relief is capped at 100000 of premium: premium 150000 at 30 gives 30000 saved and
            ' 120000 net.
            If xAnnualisedPremium <= 100000 Then
                xabx = xAnnualisedPremium
            Else
                xabx = 100000
            End If
            ZZtaxSaved = xabx * TaxSavedx / 100
            ZZtaxSaved = Math.Round(ZZtaxSaved)

            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            '-----------------------------------------------------------------------
            'Sr. No. 15: End Of The Year
            '-----------------------------------------------------------------------
            WriteLineInCashFlowMB()
        End While

        Finally
        ' Finally closes the reader, connection and command even if the loop throws; the maturity
        ' step below then does not run.
        If drx IsNot Nothing Then drx.Close()
        conx.Close()
        conx.Dispose()
        conx = Nothing
        cmdx.Dispose()
        cmdx = Nothing
        End Try
        xAge = xAge + 1
        xYear = xYear + 1
        ' Maturity is final-year sum assured, bonus and FAB less survival benefits already paid:
        ' 100000 + 80000 - 60000 = 120000 for a 20-year term.
        xSBMat = xSA + xBonusAmount + xFABamount - AccumulateFABamount

        CommonMatRoutineMB()
        '---------------------------------------------------------------------------
    End Sub


End Class
