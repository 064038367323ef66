' Builds a year-by-year cash-flow projection for an endowment plan from one input row, selected by
' proposal and case numbers. GSF_ENDOW162R loops once per policy year and fills shared form
' fields: age, calendar year, bonus, premiums, surrender value, loan, risk covers and tax saved.
' It calls WriteLineInCashFlowEND to write each year, then CommonMatRoutine after the last year.
' The helper functions turn perfectDBnew.PlanDB table factors into amounts. FindSVFactorEND also
' stores its factor in the shared svfactor field, which the loop reads instead of the return
' value.
Imports System.Drawing.Printing
Imports System.Security
Imports System.Security.Permissions
Imports AxAcroPDFLib
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Math


Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The table factor for the year and term is a percentage of the bonus, and Round uses banker's
    ''' rounding to a whole amount. For example, a bonus of 20000 with factor 30 gives 6000.
    ''' </summary>
    Private Function GetSVofBonus815(ByVal xBonusAmount As Double, ByVal PoltermCtr As Double, ByVal xPolterm As Double) As Object
        Dim bonusSV As Double = 0
        Dim factor As Double = perfectDBnew.PlanDB.GSVofBonus815(CInt(PoltermCtr), CInt(xPolterm))
        bonusSV = Round(xBonusAmount * factor / 100)
        Return bonusSV
    End Function

    ''' <summary>
    ''' Reads column 6 of sv2atable at the row given by age plus term, converted to Integer.
    ''' </summary>
    Private Function FindSVFactorWL(ByVal xAgePLUSxPolterm As Object) As Object
        Dim factor As Double = 0
        factor = perfectDBnew.PlanDB.sv2atable(6, CInt(xAgePLUSxPolterm))
        Return factor
    End Function

    ''' <summary>
    ''' Works the same way as the bonus version, applying the year and term percentage to the
    ''' annualised premium and rounding to a whole amount.
    ''' </summary>
    Private Function GetGSVofPrm815(ByVal xAnnualisedPremiumforSV As Double, ByVal polyear As Integer, ByVal polterm As Integer) As Object
        Dim premiumSV As Double = 0
        Dim factor As Double = perfectDBnew.PlanDB.GSVofPrms815(polyear, polterm)
        premiumSV = Round(xAnnualisedPremiumforSV * factor / 100)
        Return premiumSV
    End Function

    ''' <summary>
    ''' Writes the factor into the shared svfactor field as well as returning it, and the caller
    ''' relies on the field.
    ''' </summary>
    Private Function FindSVFactorEND(ByVal Duration As Object, ByVal term As Object) As Object
        svfactor = 0
        svfactor = perfectDBnew.PlanDB.svfactorforendowment(CDbl(Duration), CInt(term))
        Return svfactor
    End Function

    Private Sub GSF_ENDOW162R(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        Dim strsql As String
        Dim cmd As Data.OleDb.OleDbCommand
        Dim connxl As System.Data.OleDb.OleDbConnection
        Dim DrXL As System.Data.OleDb.OleDbDataReader
        Dim InsuredAge As Double
        Dim roundedPercentage As Integer
        Dim polyear_prmterm As Double

        ' OleDb binds ? placeholders by position and does not match names, so the three parameters
        ' must be added in this order.
        strsql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        connxl = New System.Data.OleDb.OleDbConnection(strConnXLDB)

        If connxl.State = ConnectionState.Closed Then connxl.Open()

        cmd = New System.Data.OleDb.OleDbCommand(strsql, connxl)
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, String.Empty))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, String.Empty))
        cmd.Parameters.AddWithValue("@csrno", csrno)
        DrXL = cmd.ExecuteReader
        ' Only the first matching row is read, and every year below takes its fields from it.
        DrXL.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        ' Makes one pass per policy year, with PoltermCtr running from 1 to Policyterm. Each pass
        ' ends by writing that year's line.
        Do While PoltermCtr < DrXL("Policyterm")
            PoltermCtr += 1

            'handling multiple SOs
            xcsrno = DrXL("CSRNo")
            xpsrno1 = DrXL("psrno1")
            xpsrno2 = DrXL("psrno2")
            xSOcount = DrXL("SettlementOptionNumber")
            ' Age and calendar year advance by one each year. The start year is taken from
            ' characters 7 to 10 of DOC.
            xAge = DrXL("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(DrXL("DOC"), 7, 4)) + (PoltermCtr - 1)

            xSA = DrXL("BaseSumAssured")
            xPPT = DrXL("PremiumTerm")
            xsaMultiplier = 1


            ' Year 1 has no bonus, and years 2 to 5 accrue 50 per thousand each. From year 6, the
            ' first five years stay at 50 and later years use the projected rate. With SA 100000,
            ' year 4 gives 15000, and year 8 at rate 40 gives 25000 + 12000 = 37000. The year 6
            ' branch matches the general formula with one year.
            If PoltermCtr = 1 Then
                xbonusRate = 0
                xBonusAmount = 0
            ElseIf PoltermCtr < 6 And PoltermCtr > 1 Then
                xbonusRate = 50
                xBonusAmount = Round(50 * xSA * (PoltermCtr - 1) / 1000, 0)
            ElseIf PoltermCtr = 6 Then
                xbonusRate = DrXL("ProjectedBonusRate")
                xBonusAmount = Round(50 * xSA * 5 / 1000 + xbonusRate * xSA / 1000, 0)
            ElseIf PoltermCtr > 5 Then
                xbonusRate = DrXL("ProjectedBonusRate")
                xBonusAmount = Round(50 * xSA * 5 / 1000 + xbonusRate * xSA * (PoltermCtr - 5) / 1000, 0)
            End If

            ' From year 15 on, FindFABrate is called with the year and sum assured; earlier years
            ' clear xFABrate.
            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            FABrate = 0


            xFABrate = FABrate
            xFABamount = Round(xSA * FABrate / 1000, 0)
            xlaRate = 0
            xlaAmount = 0

            xTRSA = DrXL("TermSumAssured")
            xCIRsa = DrXL("CIRSumAssured")
            XMode = DrXL("PremiumMode")

            roundedPercentage = 0
            ' Sets the number of installments per year from the mode's first letter; any other
            ' letter leaves it at 0.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                roundedPercentage = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                roundedPercentage = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                roundedPercentage = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                roundedPercentage = 12
            End If

            ' For Min ACC-Risk Cover
            InsuredAge = xaccsa / 1000 / roundedPercentage

            'For Max ACC-Risk cover
            If xAge <= 70 Then
                xaccsa = DrXL("AccSumAssured")
            Else
                xaccsa = 0
            End If

            ' Nothing is payable past the premium term. Over age 70 the accident rider is dropped.
            ' InsuredAge, computed above from xaccsa before it is reloaded this year, is the prior
            ' accident cover per thousand per installment; 100000 paid quarterly gives 25. It is
            ' subtracted from last year's modal premium, and the result is annualised.
            If PoltermCtr > DrXL("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            ElseIf xAge > 70 Then
                xModalPremium = xModalPremium - InsuredAge
                xAnnualisedPremium = Round(xModalPremium * (roundedPercentage))
            ElseIf Mid(XMode, 1, 1) = "Y" Then
                ' Otherwise the modal premium sums the base and rider premiums for the mode and is
                ' annualised by installments per year.
                xModalPremium = DrXL("BaseYlyPremium") + DrXL("AccYlyPremium") + DrXL("TRYlyPremium") + DrXL("CIRYlyPremium") + DrXL("cirPWBYlyPremium") + DrXL("STYlyPremium")
                xAnnualisedPremium = xModalPremium
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xModalPremium = DrXL("BaseHlyPremium") + DrXL("AccHlyPremium") + DrXL("TRHlyPremium") + DrXL("CIRHlyPremium") + DrXL("cirPWBHlyPremium")
                xAnnualisedPremium = xModalPremium * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xModalPremium = DrXL("BaseQlyPremium") + DrXL("AccQlyPremium") + DrXL("TRQlyPremium") + DrXL("CIRQlyPremium") + DrXL("cirPWBQlyPremium")
                xAnnualisedPremium = xModalPremium * 4
            ElseIf Mid(XMode, 1, 3) = "Mon" Or Mid(XMode, 1, 5) = "M-ORD" Then
                xModalPremium = DrXL("BaseMlyORDPremium") + DrXL("AccMlyORDPremium") + DrXL("TRMlyORDPremium") + DrXL("CIRMlyORDPremium") + DrXL("cirPWBMlyORDPremium")
                xAnnualisedPremium = xModalPremium * 12

            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                xModalPremium = DrXL("BaseMlyECSPremium") + DrXL("AccMlyECSPremium") + DrXL("TRMlyECSPremium") + DrXL("CIRMlyECSPremium") + DrXL("cirPWBMlyECSPremium")
                xAnnualisedPremium = xModalPremium * 12
            End If

            Dim SVPayable As Double
            SVPayable = 0

            Dim totalprm As Double
            Dim remainder As Double
            ' Surrender value starts once elapsed months reach a tenth of the premium-paying
            ' months. PremiumTerm 15 gives 180 and 18, so year 2 (12 months) has none and year 3
            ' (24 months) qualifies.
            totalprm = DrXL("PremiumTerm") * 12
            remainder = (PoltermCtr - 1) * 12
            polyear_prmterm = totalprm / 10

            If PoltermCtr <= 1 Then
                xSV = 0
                xLoan = 0
            ElseIf remainder < polyear_prmterm Then
                xSV = 0
                xLoan = 0
            Else

                ' The paid-up sum is proportional to premium years completed; year 6 of 15 on
                ' 100000 gives 33333.33. After the premium term it is the full SA, and accrued
                ' bonus is added.
                If PoltermCtr <= xPPT Then
                    SVPayable = (PoltermCtr - 1) / DrXL("Premiumterm") * xSA
                Else
                    SVPayable = xSA
                End If

                SVPayable = SVPayable + xBonusAmount

                ' Sets svfactor for the completed years and the term; the return value is not
                ' used.
                FindSVFactorEND(PoltermCtr - 1, DrXL("PolicyTerm"))
                xSV = Round(SVPayable * svfactor / 100, 0)
                ' The loan is 90% of surrender value, rounded down to a multiple of 250: 10100
                ' gives 9090, then 9000.
                xLoan = xSV * 0.9
                xLoan = xLoan - (xLoan Mod 250)
            End If

            ' Natural cover adds term cover, bonus and FAB amount to the base sum; accident cover
            ' adds the accident sum on top.
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            ' TaxComputation
            Dim tax As Double
            ' Tax relief at the saved slab rate applies only when the mode is not S, the premium
            ' term is at least 10, and SA is at least ten times the annual premium. The premium
            ' counted is capped at 100000, so 120000 at 30 saves 30000.
            tax = TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then
                tax = 0
            ElseIf DrXL("PremiumTerm") < 10 Then
                tax = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                tax = 0
            End If

            Dim Base As Double
            Base = 0

            If xAnnualisedPremium <= 100000 Then
                Base = xAnnualisedPremium
            Else
                Base = 100000
            End If

            ZZtaxSaved = Round(Base * tax / 100, 0)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = DrXL("plancode")
            xPolterm = DrXL("PolicyTerm")
            xPrmTerm = DrXL("PremiumTerm")
            ' Every shared field for the year must be set before this call writes the line.
            WriteLineInCashFlowEND()

        Loop
        connxl.Close()
        connxl.Dispose()
        connxl = Nothing
        cmd.Dispose()
        cmd = Nothing
        ' Runs once, after every year has been written.
        CommonMatRoutine()

    End Sub


End Class
