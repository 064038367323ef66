' Projects a policy's cash flow year by year from one row of inputtoPresentation, then appends one
' closing maturity row to CashFlowSheet. GSF_185 reads the first matching row and loops once per
' policy year. Each year it fills the form's shared x-prefixed fields (age, year, premiums, bonus,
' surrender value, loan, survival benefit, risk cover and tax saving), then calls
' WriteLineInCashFlowMB. A counter derived from the entry age decides how many opening years take
' the premium-driven branch rather than the sum-assured-and-bonus branch. After the loop a
' separate insert writes the row for the year after the term.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_185(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        ' Only csrno is joined into the text. The two psrno values are bound to the ?
        ' placeholders, and OleDb matches these by position, not by name.
        Dim strSQL1 As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno

        Dim conn1 As New OleDbConnection(m.strConnXLDB)

        If conn1.State = ConnectionState.Closed Then
            conn1.Open()
        End If

        Dim comm01 As New OleDbCommand(strSQL1, conn1)
        Dim t As Integer
        Try
        ' These must be added in placeholder order (PSRNO1, then psrno2). A Nothing argument is
        ' sent as an empty string.
        comm01.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        comm01.Parameters.AddWithValue("@psrno2", If(psrno2, ""))

        Dim r01 As OleDbDataReader

        r01 = comm01.ExecuteReader

        ' Only the first matching row is read, and every loop year reuses its fields. If no row
        ' matches, the first field access throws, and the Finally block still closes the
        ' connection.
        r01.Read()
        poltermctr = 0

        Dim BaseEntryAge As Integer
        Dim basePlanCode As String

        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        ' Reset here because the staff branch compounds xNaturalRiskCover from its previous year's
        ' value.
        xNaturalRiskCover = 0
        BaseEntryAge = r01("EntryAge")
        xSOcount = r01("SettlementOptionNumber")


        basePlanCode = r01("PlanCode")

        ' t is the number of loop passes, one per policy year.
        t = r01("policyterm")

        Dim BAjAmount As Double = 0

        Dim TotalBonusAmount As Double

        TotalBonusAmount = 0

        '=========================
        '==========================================
        Dim termReductioncounter As Integer
        ' Sets how many opening years use the staff branch before the base branch. For example,
        ' entry age 2 gives 3, so years 1 to 3 take the staff branch (the counter falls 3 to 2 to
        ' 1 to 0) and base logic starts in year 4. Ages 12 and above, and any age not listed, give
        ' 0.
        termReductioncounter = 0
        If BaseEntryAge = 12 Then


            termReductioncounter = 0
        End If
        If BaseEntryAge = 11 Then


            termReductioncounter = 1
        End If
        If BaseEntryAge = 10 Or BaseEntryAge = 9 Or BaseEntryAge = 8 Or BaseEntryAge = 7 Or BaseEntryAge = 6 Or BaseEntryAge = 5 Then

            termReductioncounter = 2
        End If
        If BaseEntryAge = 4 Then

            termReductioncounter = 2
        End If

        If BaseEntryAge = 3 Then

            termReductioncounter = 2
        End If
        If BaseEntryAge = 2 Then

            termReductioncounter = 3
        End If
        If BaseEntryAge = 1 Then

            termReductioncounter = 4
        End If
        If BaseEntryAge = 0 Then

            termReductioncounter = 5
        End If

        '==============================================================================================================================================
        Do While poltermctr < t

            poltermctr = poltermctr + 1

            xPolterm = r01("PolicyTerm")
            xPrmTerm = r01("PremiumTerm")
            xPlanCode = r01("PlanCode")
            xcsrno = r01("CSRNo")
            xpsrno1 = r01("psrno1")
            xpsrno2 = r01("psrno2")

            xAge = r01("EntryAge") + (poltermctr - 1)
            ' Takes characters 7 to 10 of DOC as the four-digit start year and adds the elapsed
            ' years.
            xYear = Val(Mid(r01("DOC"), 7, 4)) + (poltermctr - 1)
            xSA = r01("BaseSumAssured")
            xsaMultiplier = 1

            xbonusRate = r01("ProjectedBonusRate")
            xBonusAmount = 0

            xFABrate = r01("projectedFAB")
            ' FAB is per mille of the sum assured, e.g. SA 100000 at rate 5 gives 500.
            xFABamount = Math.Round(((xSA * xFABrate) / 1000))
            xlaRate = 0
            xlaAmount = 0
            xTRSA = r01("TermSumAssured")
            xCIRsa = r01("CIRSumAssured")
            XMode = r01("PremiumMode")
            ' Premiums per year for the mode's first letter: Y=1, H=2, Q=4, M=12. Any other letter
            ' leaves 0.
            Dim mm As Integer = 0
            If Mid(XMode, 1, 1) = "Y" Then
                mm = 1
            Else

                If Mid(XMode, 1, 1) = "H" Then
                    mm = 2
                Else
                    If Mid(XMode, 1, 1) = "Q" Then
                        mm = 4
                    Else
                        If Mid(XMode, 1, 1) = "M" Then
                            mm = 12
                        End If
                    End If
                End If
            End If

            Dim xALT, xStaffComponent As Double
            xALT = 0
            xStaffComponent = 0
            ' Accident cover is carried only while the attained age is 70 or less.
            If Val(xAge) <= 70 Then

                xaccsa = r01("AccSumAssured")
            Else
                xaccsa = 0
            End If
            ' After the premium term no premium is charged, so modal and annualised premiums are
            ' 0.
            If poltermctr > r01("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0

            Else
                If Val(xAge) > 70 Then


                    xModalPremium = xModalPremium - xALT

                    xAnnualisedPremium = Math.Round(xModalPremium * mm)
                ElseIf Val(xAge) >= 0 And Val(xAge) < 71 Then

                    If Mid(XMode, 1, 1) = "Y" Then
                        ' The staff component is the annualised premium without the child PWB
                        ' rider. It feeds the staff branch's risk cover and surrender value.
                        xModalPremium = r01("BaseYlyPremium") + r01("AccYlyPremium") + r01("TRYlyPremium") + r01("CIRYlyPremium") + r01("CHLDPWBYlyPremium")
                        xAnnualisedPremium = xModalPremium
                        xStaffComponent = xAnnualisedPremium - r01("CHLDPWBYlyPremium")
                    Else
                        If Mid(XMode, 1, 1) = "H" Then
                            xModalPremium = r01("BaseHlyPremium") + r01("AccHlyPremium") + r01("TRHlyPremium") + r01("CIRHlyPremium") + r01("CHLDPWBHlyPremium")
                            xAnnualisedPremium = xModalPremium * 2
                            xStaffComponent = xAnnualisedPremium - (r01("CHLDPWBHlyPremium") * 2)
                        Else
                            If Mid(XMode, 1, 1) = "Q" Then
                                xModalPremium = r01("BaseQlyPremium") + r01("AccQlyPremium") + r01("TRQlyPremium") + r01("CIRQlyPremium") + r01("CHLDPWBQlyPremium")
                                xAnnualisedPremium = xModalPremium * 4
                                xStaffComponent = xAnnualisedPremium - (r01("CHLDPWBQlyPremium") * 4)
                            ElseIf Mid(XMode, 1, 3) = "Mon" Then

                                ' A mode starting "Mon" uses the ordinary monthly columns. One
                                ' starting "M-ECS" uses the ECS monthly columns below.
                                xModalPremium = r01("BaseMlyORDPremium") + r01("AccMlyORDPremium") + r01("TRMlyORDPremium") + r01("CIRMlyORDPremium") + r01("CHLDPWBMlyORDPremium")
                                xAnnualisedPremium = xModalPremium * 12
                                xStaffComponent = xAnnualisedPremium - (r01("CHLDPWBMlyORDPremium") * 12)

                                '=================================================================
                            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then



                                xModalPremium = r01("BaseMlyECSPremium") + r01("AccMlyECSPremium") + r01("TRMlyECSPremium") + r01("CIRMlyECSPremium") + r01("CHLDPWBMlyECSPremium")
                                xAnnualisedPremium = xModalPremium * 12
                                xStaffComponent = xAnnualisedPremium - (r01("CHLDPWBMlyECSPremium") * 12)

                            End If
                        End If
                    End If
                End If
            End If

            If Not (poltermctr = 1 Or poltermctr = 2 Or poltermctr = 3) Then
                Dim XSTMP1 As Double = xAnnualisedPremium * (poltermctr - 1)
                xSV = Math.Round(XSTMP1 * 0.9)
                xLoan = xSV * 0.9

                xLoan = xLoan - (xLoan Mod 250)
            Else
                xSV = 0
                xLoan = 0
            End If

            ' Staff branch while the counter is still positive, base branch once it reaches 0.
            If termReductioncounter <= 0 Then
                ' Bonus accrued for completed years: with SA 100000 at rate 40, year 3 gives 2 ×
                ' 100000 × 40 / 1000 = 8000.
                xBonusAmount = (poltermctr - 1) * xSA * xbonusRate / 1000
                xNaturalRiskCover = xSA + (poltermctr * xSA * xbonusRate / 1000) + xFABamount
                xAccidentRiskCover = xNaturalRiskCover

                ' In the last five years risk cover drops back to the bare sum assured.
                If poltermctr > (t - 5) Then
                    xNaturalRiskCover = xSA

                    xAccidentRiskCover = xNaturalRiskCover

                End If
                xSBMat = 0
                ' Survival benefit schedule: 25% of SA in year term−4, then 10% in each of the
                ' last four years. TotalBonusAmount restarts at the first of these.
                If poltermctr = xPolterm - 4 Then

                    xSBMat = r01("BaseSumAssured") * 0.25
                    TotalBonusAmount = xSBMat

                End If
                If poltermctr = xPolterm - 3 Then

                    xSBMat = r01("BaseSumAssured") * 0.1
                    TotalBonusAmount = TotalBonusAmount + xSBMat
                End If
                If poltermctr = xPolterm - 2 Then

                    xSBMat = r01("BaseSumAssured") * 0.1
                    TotalBonusAmount = TotalBonusAmount + xSBMat
                End If
                If poltermctr = xPolterm - 1 Then

                    xSBMat = r01("BaseSumAssured") * 0.1
                    TotalBonusAmount = TotalBonusAmount + xSBMat
                End If

                If poltermctr = xPolterm - 0 Then

                    xSBMat = r01("BaseSumAssured") * 0.1
                    TotalBonusAmount = TotalBonusAmount + xSBMat
                End If

                '----------------Nominal
                Dim saBaseATTAINED As Double = 0
                ' Attained value before the premium term ends is a pro-rata share of SA plus
                ' accrued bonus. E.g. SA 100000, premium term 20, year 5, rate 40: 100000×4/20 +
                ' 40×100000×4/1000 = 20000 + 16000 = 36000.
                If poltermctr < xPrmTerm Then
                    saBaseATTAINED = (xSA * (poltermctr - 1) / xPrmTerm) + (xbonusRate * xSA * (poltermctr - 1) / 1000)

                Else
                    saBaseATTAINED = xSA + (xbonusRate * xSA * (poltermctr - 1) / 1000)
                End If

                ' Sets the shared SVfactor for this year, which the next step depends on.
                FindSVFactorEND(poltermctr, xPolterm)

                If poltermctr <= 3 Then
                    xSV = 0
                    xLoan = 0
                Else
                    ' E.g. 36000 with SVfactor 30 gives 10800 as the surrender value.
                    xSV = Math.Round((saBaseATTAINED * SVfactor) / 100)

                    xLoan = xSV * 0.9

                    ' Rounds the loan down to a multiple of 250: 10800 × 0.9 = 9720, 9720 Mod 250
                    ' = 220, loan 9500.
                    xLoan = xLoan - (xLoan Mod 250)
                End If
                Dim tmpFAB, TotalFABAmount, XtempCalculation4, XtempCalculation5 As Double

                ' tmpFAB is the FAB on base SA, and TotalFABAmount is the bonus rate applied over
                ' the whole term t. Both are added to the final-year amount in the surrender
                ' values below.
                tmpFAB = ((xFABrate * r01("Basesumassured")) / 1000)
                TotalFABAmount = ((((xbonusRate * r01("Basesumassured")) * t) / 1000))

                '----------------------------------------

                XtempCalculation4 = ((tmpFAB))
                XtempCalculation5 = ((TotalFABAmount))
                ' In each of the last five years the surrender value is recomputed from the
                ' payments still due. Each remaining 10% payment and the closing 50% plus FAB and
                ' term bonus are divided by 1.07 raised to the number of years until that payment.
                ' The divisors 1.07, 1.1449, 1.225043, 1.31079601 and 1.4025517307 are 1.07 to the
                ' powers 1 through 5.
                If poltermctr = xPolterm - 4 Then

                    xSV = 0
                    xSV = ((r01("BaseSumAssured") * 0.1)) / 1.07
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.1449
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.225043
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.31079601

                    xSV = xSV + ((r01("BaseSumAssured") * 0.5)) / 1.4025517307

                    xSV = xSV + (XtempCalculation4 / 1.4025517307)

                    xSV = Math.Round(xSV + (XtempCalculation5 / 1.4025517307))
                    xLoan = xSV * 0.9

                    xLoan = xLoan - (xLoan Mod 250)
                End If

                '---------------------------------------------
                If poltermctr = xPolterm - 3 Then

                    xSV = 0
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.07
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.1449

                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.225043
                    xSV = xSV + ((r01("BaseSumAssured") * 0.5)) / 1.31079601


                    xSV = xSV + (XtempCalculation4 / 1.31079601)
                    xSV = Math.Round((xSV + (XtempCalculation5 / 1.31079601)))
                    xLoan = xSV * 0.9


                    xLoan = xLoan - (xLoan Mod 250)
                End If

                If poltermctr = xPolterm - 2 Then

                    xSV = 0
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.07
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.1449


                    xSV = xSV + ((r01("BaseSumAssured") * 0.5)) / 1.225043


                    xSV = xSV + (XtempCalculation4 / 1.225043)

                    xSV = Math.Round((xSV + XtempCalculation5 / 1.225043))
                    xLoan = xSV * 0.9

                    xLoan = xLoan - (xLoan Mod 250)
                End If


                If poltermctr = xPolterm - 1 Then

                    xSV = 0
                    xSV = xSV + ((r01("BaseSumAssured") * 0.1)) / 1.07

                    xSV = xSV + ((r01("BaseSumAssured") * 0.5)) / 1.1449

                    xSV = xSV + (XtempCalculation4 / 1.1449)

                    xSV = Math.Round((xSV + (XtempCalculation5 / 1.1449)))

                    xLoan = xSV * 0.9


                    xLoan = xLoan - (xLoan Mod 250)
                End If

                ' Final year: one step remains. E.g. SA 100000, tmpFAB 500, term bonus 80000 gives
                ' round((50000 + 500 + 80000) / 1.07) = 121963.
                If poltermctr = xPolterm - 0 Then

                    xSV = 0
                    xSV = xSV + ((r01("BaseSumAssured") * 0.5)) / 1.07

                    xSV = xSV + (XtempCalculation4 / 1.07)

                    xSV = Math.Round((xSV + (XtempCalculation5 / 1.07)))
                    xLoan = xSV * 0.9


                    xLoan = xLoan - (xLoan Mod 250)
                End If


            Else
                '=========================
                termReductioncounter = termReductioncounter - 1

                '------------------------------------
                xNaturalRiskCover = xNaturalRiskCover * 1.03
                ' Cover grows 3% on last year's figure, then adds this year's staff component.
                ' With a staff component of 10000 from 0: year 1 gives 10000, year 2 gives 10300 +
                ' 10000 = 20300.
                xNaturalRiskCover = xNaturalRiskCover + xStaffComponent
                xAccidentRiskCover = xNaturalRiskCover
                xBonusAmount = 0

                Dim TotalStaffAmount As Double
                ' Surrender value is 90% of the staff premiums paid in completed years, rounded.
                ' The loan is 90% of that, rounded down to a multiple of 250.
                TotalStaffAmount = xStaffComponent * (poltermctr - 1)
                xSV = Math.Round((TotalStaffAmount * 0.9))
                xLoan = xSV * 0.9

                xLoan = xLoan - (xLoan Mod 250)
                BAjAmount = xSV

                ' No surrender value or loan in the first three years on either branch.
                If poltermctr = 1 Or poltermctr = 2 Or poltermctr = 3 Then
                    xSV = 0
                    xLoan = 0
                End If


            End If
            ' The saved tax slab applies unless the mode starts with "S", the term is under 10, or
            ' SA is under 10 times the annualised premium. Once premiums stop, the ratio becomes a
            ' Double division by 0 rather than an error, and the saving is 0 anyway.
            Dim xSTAXslab As Double = m.TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then
                xSTAXslab = 0
            ElseIf r01("PolicyTerm") < 10 Then
                xSTAXslab = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                xSTAXslab = 0
            End If

            Dim xx As Double = 0

            ' Premium eligible for the saving is capped at 100000. E.g. a 150000 premium at slab
            ' 30 saves 30000.
            If xAnnualisedPremium <= 100000 Then
                xx = xAnnualisedPremium
            Else
                xx = 100000
            End If
            ZZtaxSaved = Math.Round((xx * xSTAXslab) / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = r01("plancode")
            xPolterm = r01("PolicyTerm")
            xPrmTerm = r01("PremiumTerm")


            ' The survival benefit shown is forced to 0 before year 8, even in a scheduled year.
            If poltermctr < 8 Then

                xSBMat = 0
            End If


            ' Called once per policy year, after all the shared fields for that year are set.
            WriteLineInCashFlowMB()

        Loop

        '-------------------------------------------------------------------------------------------------------------
        Finally
        ' Runs even when a read throws, so the connection and command are always released.
        conn1.Close()
        conn1.Dispose()
        conn1 = Nothing
        comm01.Dispose()
        comm01 = Nothing
        End Try


        '-+=================================================================================================================================================
        Dim TotalProjectedBonus1 As Double
        ' Closing row for the year after the term: age and year move on by one, and most amounts
        ' are written as 0.
        TotalProjectedBonus1 = (xbonusRate * xSA * t) / 1000
        xFABamount = (xFABrate * xSA) / 1000
        xAge = Val(xAge) + 1
        xYear = xYear + 1

        ' Maturity amount = half the SA + FAB + bonus over the full term, e.g. 50000 + 500 + 80000
        ' = 130500.
        xSBMat = Math.Round((xSA * 0.5) + xFABamount + TotalProjectedBonus1)

        Dim p28 As String

        p28 = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        p28 = p28 & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium,xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("
        ' The four ? placeholders take xpsr1, xpsr2, xMode and xplancode, so the parameters below
        ' must be added in exactly that order.
        p28 = p28 & "?,?," & xcsrno & "," & xAge & "," & xYear & "," & 0 & "," & xmult & "," & xbonusRate & ","
        p28 = p28 & xBonusAmount & "," & xFABrate & "," & xFABamount & "," & xlaRate & "," & xlaAmount & "," & 0 & "," & xTRSA & "," & xCIRsa & ",?," & xModalPremium & "," & 0 & "," & 0 & "," & 0 & "," & 0 & "," & 0 & "," & xSBMat & "," & 0 & "," & 0 & "," & xPolterm & "," & xPrmTerm & ",?)"
        Dim conn7 As New OleDbConnection(m.strConnXLDB)
        If conn7.State = ConnectionState.Closed Then
            conn7.Open()
        End If
        Dim comm17 As New OleDbCommand(p28, conn7)
        comm17.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        comm17.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        comm17.Parameters.AddWithValue("@xMode", If(XMode, ""))
        comm17.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        Dim r As Integer

        r = comm17.ExecuteNonQuery()

        conn7.Close()
        conn7.Dispose()
        conn7 = Nothing
        comm17.Dispose()
        comm17 = Nothing

    End Sub

End Class
