' Projects a year-by-year cash flow for one presentation input row, looked up by its three keys in
' inputtoPresentation. One loop pass per policy year fills the form's shared x-prefixed fields
' (age, calendar year, premium, bonus, FAB, surrender value, loan, risk cover, tax saved) and then
' calls WriteLineInCashFlowEND to emit that year. After the loop, the final year's values set the
' maturity amount and CommonMatRoutine runs. The premium is taken in year one only.
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Premium net of tax saving for the current projected year, refreshed just before each
    ''' WriteLineInCashFlowEND call.
    ''' </summary>
    Dim ZZAnnualisedPremiumPT As Object

    Private Sub GSF_008(psrno1 As String, psrno2 As String, csrno As Integer)
        Dim sqlstring As String
        Dim x As Integer
        Dim wxBase As Double

        ' OleDb binds "?" markers by position, so the AddWithValue calls must keep the order
        ' psrno1, psrno2, csrno.
        sqlstring = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"

        Dim OledbconnectionXLDB As New OleDbConnection(m.strConnXLDB)
        If OledbconnectionXLDB.State = ConnectionState.Closed Then
            OledbconnectionXLDB.Open()
        End If

        Dim OleDbcommand As New OleDbCommand(sqlstring, OledbconnectionXLDB)
        Try
        OleDbcommand.Parameters.AddWithValue("?", psrno1)
        OleDbcommand.Parameters.AddWithValue("?", psrno2)
        OleDbcommand.Parameters.AddWithValue("?", csrno)
        Dim OleDbdatareader As OleDbDataReader
        OleDbdatareader = OleDbcommand.ExecuteReader()
        ' Only the first matching row is read, and every projected year is built from it.
        OleDbdatareader.Read()

        PoltermCtr = 0
        xbonusRate = 0.0
        xFABrate = 0.0
        FABrate = 0.0
        x = 0
        ' PoltermCtr becomes the 1-based policy year once incremented, so a term of 20 runs years
        ' 1 to 20.
        While (PoltermCtr < OleDbdatareader("Policyterm"))

            PoltermCtr = PoltermCtr + 1
            xcsrno = OleDbdatareader("CSRNo")
            xpsrno1 = OleDbdatareader("psrno1")
            xpsrno2 = OleDbdatareader("psrno2")
            xSOcount = OleDbdatareader("SettlementOptionNumber")
            xAge = OleDbdatareader("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC give the start year, so "15/06/2020" in year 3 gives 2022.
            xYear = Val(Mid(OleDbdatareader("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = OleDbdatareader("BaseSumAssured")
            xModalPremium = OleDbdatareader("BaseSinglePremium")
            wxBase = xModalPremium

            xPlanCode = "008"
            xPolterm = OleDbdatareader("PolicyTerm")
            xPrmTerm = OleDbdatareader("premiumterm")

            xsaMultiplier = 1.0
            xSBMat = 0.0

            If (OleDbdatareader("Plancode") = "88") Then
                xsaMultiplier = 2.0
            ElseIf Not (OleDbdatareader("Plancode") = "133") Then
                xsaMultiplier = 1.0
            Else
                xsaMultiplier = 3.0
            End If

            xbonusRate = OleDbdatareader("ProjectedBonusRate")
            ' Bonus accrues linearly per thousand of sum assured: rate 40, SA 100000, year 5 gives
            ' 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            If (PoltermCtr >= 15) Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0.0
            End If

            ' FABrate keeps its pre-loop zero until FindFABrate is first called in year 15, so the
            ' FAB amount is zero before then.
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0.0
            xlaAmount = 0.0
            xTRSA = OleDbdatareader("TermSumAssured")
            xCIRsa = OleDbdatareader("CIRSumAssured")

            XMode = OleDbdatareader("PremiumMode")
            ' x is the number of payments per year: 1 for yearly or single, 2, 4 and 12 for the
            ' others. Any other first letter leaves the previous value.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                x = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                x = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                x = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                x = 12
            End If

            Dim accidentRiderCharge As Double
            accidentRiderCharge = 0.0

            If (xAge <= 70) Then
                xaccsa = 0.0
            Else
                xaccsa = 0
            End If

            ' From year 2 on, premium and annualised premium are zero. In year 1, the premium is
            ' the sum of the base and rider premiums for the mode, or just the base single premium
            ' when age is over 70 or the mode is single.
            If PoltermCtr > 1 Then
                xModalPremium = 0.0
                xAnnualisedPremium = 0.0
                xaccsa = 0
            ElseIf xAge > 70 Then
                xModalPremium = xModalPremium - accidentRiderCharge
                xAnnualisedPremium = Math.Round(xModalPremium * x)
                xaccsa = 0
            ElseIf Mid(XMode, 1, 1) = "Y" Then
                xModalPremium = OleDbdatareader("BaseYlyPremium") + OleDbdatareader("AccYlyPremium") + OleDbdatareader("TRYlyPremium") + OleDbdatareader("CIRYlyPremium") + OleDbdatareader("CHLDPWBYlyPremium")
                xAnnualisedPremium = xModalPremium
            ElseIf Mid(XMode, 1, 1) = "S" Then
                xModalPremium = OleDbdatareader("BaseSinglePremium")
                xAnnualisedPremium = xModalPremium * 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xModalPremium = OleDbdatareader("BaseHlyPremium") + OleDbdatareader("AccHlyPremium") + OleDbdatareader("TRHlyPremium") + OleDbdatareader("CIRHlyPremium") + OleDbdatareader("CHLDPWBHlyPremium")
                xAnnualisedPremium = xModalPremium * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xModalPremium = OleDbdatareader("BaseQlyPremium") + OleDbdatareader("AccQlyPremium") + OleDbdatareader("TRQlyPremium") + OleDbdatareader("CIRQlyPremium") + OleDbdatareader("CHLDPWBQlyPremium")
                xAnnualisedPremium = xModalPremium * 4
            ElseIf Mid(XMode, 1, 3) = "Mon" Then
                xModalPremium = OleDbdatareader("BaseMlyORDPremium") + OleDbdatareader("AccMlyORDPremium") + OleDbdatareader("TRMlyORDPremium") + OleDbdatareader("CIRMlyORDPremium") + OleDbdatareader("CHLDPWBMlyORDPremium")
                xAnnualisedPremium = xModalPremium * 12
            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                xModalPremium = OleDbdatareader("BaseMlyECSPremium") + OleDbdatareader("AccMlyECSPremium") + OleDbdatareader("TRMlyECSPremium") + OleDbdatareader("CIRMlyECSPremium") + OleDbdatareader("CHLDPWBMlyECSPremium")
                xAnnualisedPremium = xModalPremium * 12
            End If

            Dim tempSV As Double
            Dim tempSV3 As Double

            tempSV = 0.0
            ' Surrender value is never below 90% of the base single premium, e.g. 200000 gives a
            ' floor of 180000.
            tempSV3 = Math.Round(wxBase * 0.9)

            If (PoltermCtr <= 3) Then
                xSV = 0.0
                xLoan = 0.0
            Else
                tempSV = xSA
                If (PoltermCtr <= 3) Then
                    tempSV = tempSV + 0.0
                Else
                    ' Adds bonus accrued to the end of the previous year: SA +
                    ' rate*SA*(year-1)/1000.
                    tempSV = tempSV + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                End If

                xSBMat = 0.0

                FindSVFactorWL((PoltermCtr - 1), OleDbdatareader("PolicyTerm"))

                ' svfactor, read after FindSVFactorWL runs for the completed years, is applied as
                ' a percentage.
                xSV = Math.Round(tempSV * svfactor / 100)

                If xSV < tempSV3 Then
                    xSV = tempSV3
                End If

                xLoan = xSV * 0.9
                ' Loan is 90% of surrender value, rounded down to a multiple of 250: 181111*0.9 =
                ' 162999.9 becomes 162750.
                xLoan = xLoan - (xLoan Mod 250)
            End If
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim xTotalDB As Double

            Dim TaxSlabSaved As Double = m.TaxSlabSaved

            ' No tax saving for single premium, a term under 10, or a sum assured below 10 times
            ' the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlabSaved = 0.0
            ElseIf (OleDbdatareader("PolicyTerm") < 10) Then
                TaxSlabSaved = 0.0
            ElseIf (xSA / xAnnualisedPremium) < 10 Then
                TaxSlabSaved = 0.0
            End If

            xTotalDB = 0.0

            ' Premium counted for tax is capped at 100000: annualised 150000 with a 30 slab saves
            ' 30000.
            If (xAnnualisedPremium <= 100000) Then
                xTotalDB = xAnnualisedPremium
            Else
                xTotalDB = 100000
            End If

            ZZtaxSaved = Math.Round(xTotalDB * TaxSlabSaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            WriteLineInCashFlowEND()
        End While

        Finally
        ' Finally closes and disposes the connection and command even when reading or writing a
        ' year throws.
        OledbconnectionXLDB.Close()
        OledbconnectionXLDB.Dispose()
        OledbconnectionXLDB = Nothing
        OleDbcommand.Dispose()
        OleDbcommand = Nothing
        End Try

        ' Runs after the loop, so the fields hold final-year values: maturity is SA plus that
        ' year's bonus and FAB amounts.
        xSBMat = xSA + xBonusAmount + xFABamount
        CommonMatRoutine()

    End Sub

End Class
