' Projects a policy year by year from one row of the inputtoPresentation table: premiums, tax
' saved, bonus, surrender value, loan, survival benefits and risk cover. GSF_106 fills class-level
' fields for each year and then calls WriteLineInCashFlowMB, which takes no arguments. After the
' loop it sets the maturity-year fields and calls CommonMatRoutineMB. Inside each year,
' FindPaidUpFactor and FindSVFactorEND run just before PaidUpFactorMB and svfactor are read, so
' that call order must be kept.
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System
Imports Microsoft.VisualBasic
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D.GraphicsPath
Imports System.Drawing.Drawing2D.LinearGradientMode
Imports System.Drawing.Drawing2D.LinearGradientBrush
Imports System.Drawing.Drawing2D.Matrix
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_106(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim xSql As String
        xSql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim conXL As New OleDbConnection(m.strConnXLDB)
        If conXL.State = ConnectionState.Closed Then conXL.Open()
        Dim cmdxl As New OleDbCommand(xSql, conXL)
        ' OleDb binds parameters by position, not by name, so these three calls must stay in the
        ' same order as the ? placeholders in xSql.
        cmdxl.Parameters.AddWithValue("?", psrno1)
        cmdxl.Parameters.AddWithValue("?", psrno2)
        cmdxl.Parameters.AddWithValue("?", csrno)
        Dim drxls As OleDbDataReader = Nothing
        Try
        drxls = cmdxl.ExecuteReader
        ' Only the first matching row is read, and every policy year is computed from it.
        drxls.Read()

        PoltermCtr = 0
        xbonusRate = 0

        xFABrate = 0
        FABrate = 0


        ' Runs once for each policy year, with PoltermCtr going from 1 to Policyterm, so a 20-year
        ' term gives 20 rows.
        While PoltermCtr < drxls("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xPolterm = drxls("PolicyTerm")
            xPrmTerm = drxls("PremiumTerm")
            xPlanCode = drxls("PlanCode")
            xcsrno = drxls("CSRNo")
            xpsrno1 = drxls("psrno1")
            xpsrno2 = drxls("psrno2")
            xSOcount = drxls("SettlementOptionNumber")
            ' Age and calendar year move forward one per year. The year is read from characters
            ' 7–10 of DOC, so with entry age 30, year 3 gives age 32.
            xAge = drxls("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(drxls("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = drxls("BaseSumAssured")
            ' Plan 88 triples nothing: it doubles the base sum assured in death cover. Plan 133
            ' triples it, and every other plan uses it once.
            If drxls("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf drxls("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If
            xbonusRate = drxls("ProjectedBonusRate")
            ' Bonus is per thousand and builds up each year. At a rate of 40, SA of 100000 and
            ' year 5, it is 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            If PoltermCtr >= 15 Then
                FindFABrateSurabhi(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = drxls("TermSumAssured")
            xCIRsa = drxls("CIRSumAssured")
            XMode = drxls("PremiumMode")
            Dim periodicPrem As Integer
            Dim smallerPremium As Double
            periodicPrem = 0
            ' The number of instalments per year, used to spread the per-thousand accident
            ' deduction below.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                periodicPrem = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                periodicPrem = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                periodicPrem = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                periodicPrem = 12
            End If
            ' Uses xaccsa before this year's update, so it holds the previous year's accident sum
            ' assured. For 100000 paid monthly, this is 100000/1000/12 ≈ 8.33.
            smallerPremium = xaccsa / (1000) / periodicPrem

            ' The accident sum assured stops after age 70 or once the premium term is over.
            If xAge > 70 Then
                xaccsa = 0
            ElseIf PoltermCtr <= xPrmTerm Then
                xaccsa = drxls("AccSumAssured")
            Else
                xaccsa = 0
            End If


            If PoltermCtr > drxls("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                ' Past age 70 the previous modal premium is carried forward, less the accident
                ' part.
                If xAge > 70 Then
                    xModalPremium = xModalPremium - smallerPremium
                    xAnnualisedPremium = Math.Round(xModalPremium * periodicPrem)
                Else

                    If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = drxls("BaseYlyPremium") + drxls("AccYlyPremium") + drxls("TRYlyPremium") + drxls("CIRYlyPremium") + drxls("CHLDPWBYlyPremium")
                        xAnnualisedPremium = xModalPremium
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xModalPremium = drxls("BaseHlyPremium") + drxls("AccHlyPremium") + drxls("TRHlyPremium") + drxls("CIRHlyPremium") + drxls("CHLDPWBHlyPremium")
                        xAnnualisedPremium = xModalPremium * 2
                    ElseIf Mid(XMode, 1, 1) = "Q" Then
                        xModalPremium = drxls("BaseQlyPremium") + drxls("AccQlyPremium") + drxls("TRQlyPremium") + drxls("CIRQlyPremium") + drxls("CHLDPWBQlyPremium")
                        xAnnualisedPremium = xModalPremium * 4
                    ElseIf Mid(XMode, 1, 3) = "Mon" Then
                        xModalPremium = drxls("BaseMlyORDPremium") + drxls("AccMlyORDPremium") + drxls("TRMlyORDPremium") + drxls("CIRMlyORDPremium") + drxls("CHLDPWBMlyORDPremium")
                        xAnnualisedPremium = xModalPremium * 12
                    ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                        xModalPremium = drxls("BaseMlyECSPremium") + drxls("AccMlyECSPremium") + drxls("TRMlyECSPremium") + drxls("CIRMlyECSPremium") + drxls("CHLDPWBMlyECSPremium")
                        xAnnualisedPremium = xModalPremium * 12
                    End If
                End If
            End If


            Dim PaidUpCtr As Integer = PoltermCtr - 1
            Dim xCSVBase As Double = 0
            ' The surrender base counts bonus only for completed years, PoltermCtr - 1.
            Dim xBonusCSVBase As Double = Math.Round(xbonusRate * xSA * (PoltermCtr - 1) / 1000)

            FindPaidUpFactor(Val(drxls("Plancode")), drxls("Policyterm"), PaidUpCtr)
            xCSVBase = Math.Round(xSA * PaidUpFactorMB / 1000)
            xCSVBase = xCSVBase + xBonusCSVBase
            FindSVFactorEND(PoltermCtr - 1, drxls("Policyterm"))
            ' svfactor is a percentage: a base of 50000 at a factor of 30 gives an SV of 15000.
            xSV = Math.Round(xCSVBase * svfactor / 100)


            ' The loan is 90% of SV, rounded down to a multiple of 250. An SV of 15100 gives
            ' 13590, which becomes 13500.
            xLoan = xSV * 0.9
            xLoan = xLoan - (xLoan Mod 250)
            ' Surrender value and loan stay zero for the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If

            ' Survival benefits are 30% of SA in years 5 and 9 and 40% in year 13.
            If PoltermCtr = 5 Or PoltermCtr = 9 Then
                xSBMat = xSA * 0.3
            ElseIf PoltermCtr <> 13 Then
                xSBMat = 0
            Else
                xSBMat = xSA * 0.4
            End If


            ' Death cover adds half the SA in years 6–10 and the full SA from year 11. With SA
            ' 100000 and multiplier 1, year 7 gives 150000 plus term SA, bonus and FAB.
            If PoltermCtr < 6 Then
                xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount
                xmult = 1
            ElseIf PoltermCtr > 5 And PoltermCtr < 11 Then
                xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount + (xSA / 2)
                xmult = 1.5
            ElseIf PoltermCtr > 10 Then
                xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount + xSA
                xmult = 2
            End If
            ' Accident cover is added only up to year 12.
            If PoltermCtr <= 12 Then
                xAccidentRiskCover = xaccsa + xNaturalRiskCover
            Else
                xaccsa = 0
                xAccidentRiskCover = xNaturalRiskCover
            End If

            Dim xtaxSlabSaved As Double = m.TaxSlabSaved
            ' No tax saving applies for mode S, for a term under 10 years, or when the SA is less
            ' than ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                xtaxSlabSaved = 0
            ElseIf drxls("PolicyTerm") < 10 Then
                xtaxSlabSaved = 0
            ElseIf (xSA / xAnnualisedPremium) < 10 Then
                xtaxSlabSaved = 0
            End If
            Dim xleastPrem As Double = 0
            ' At most 100000 of premium counts toward tax saving.
            If xAnnualisedPremium <= 100000 Then
                xleastPrem = xAnnualisedPremium
            Else
                xleastPrem = 100000
            End If

            ' A premium of 50000 at a 30% slab saves 15000, leaving a net premium of 35000.
            ZZtaxSaved = Math.Round(xleastPrem * xtaxSlabSaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            WriteLineInCashFlowMB()
        End While
        Finally
            ' Runs even if reading fails, so the reader and connection are always released.
            If drxls IsNot Nothing Then drxls.Close()
            conXL.Close()
            conXL.Dispose()
            conXL = Nothing
            cmdxl.Dispose()
            cmdxl = Nothing
        End Try


        ' The maturity row sits one year past the final policy year. Its benefit is the bonus and
        ' FAB amounts left from the last iteration.
        xAge = xAge + 1
        xYear = xYear + 1
        xSBMat = xBonusAmount + xFABamount
        CommonMatRoutineMB()
    End Sub
End Class
