' For one proposal key, this code reads the first matching inputtoPresentation row and projects
' the policy year by year, up to the row's policy term. For each year it computes bonus, accrued
' benefit, surrender value, loan, risk covers, premiums and tax saving into shared form-level
' fields, then calls WriteLineInCashFlowEND to write that year's line. FindFABrate and
' FindSVFactorEND return their results through the shared FABrate and svfactor fields, so each is
' called before that field is read. Some fields, such as xModalPremium and xaccsa, carry values
' from one year into the next. After the loop, CommonMatRoutine runs once.
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form


    Private Sub GSF_ENDOW48_L(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        Dim sSQL As String
        Dim OleDBCmd As OleDb.OleDbCommand
        Dim dbConn As OleDb.OleDbConnection
        Dim OleDBReader As OleDb.OleDbDataReader
        Dim xModeFactor As Integer
        Dim xAccAnnualPremium As Double
        Dim SBMat As Double

        ' OleDb binds ? placeholders by position, not by name, so the three parameters must be
        ' added in the order the marks appear; null strings are sent as empty strings.
        sSQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        dbConn = New System.Data.OleDb.OleDbConnection(strConnXLDB)
        If dbConn.State = ConnectionState.Closed Then
            dbConn.Open()
        End If
        OleDBCmd = New OleDb.OleDbCommand(sSQL, dbConn)
        OleDBCmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        OleDBCmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        OleDBCmd.Parameters.AddWithValue("@csrno", csrno)
        OleDBReader = OleDBCmd.ExecuteReader
        ' Only the first matching row is read; every year of the projection is computed from it.
        OleDBReader.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        ' PoltermCtr is incremented at the top of the body, so inside the loop it is the 1-based
        ' policy year, running from 1 to Policyterm.
        Do While PoltermCtr < OleDBReader.Item("Policyterm")

            IfFABincluded = OleDBReader.Item("FABincludedBIT")
            PoltermCtr = PoltermCtr + 1
            xcsrno = OleDBReader.Item("CSRNo")

            xpsrno1 = OleDBReader.Item("psrno1")
            xpsrno2 = OleDBReader.Item("psrno2")
            xSOcount = OleDBReader.Item("SettlementOptionNumber")

            ' Age and calendar year advance by the number of completed years; the year is taken
            ' from characters 7 to 10 of DOC.
            xAge = (OleDBReader.Item("EntryAge") + (PoltermCtr - 1))
            xYear = Val(Mid(OleDBReader.Item("DOC"), 7, 4)) + PoltermCtr - 1

            xSA = OleDBReader.Item("BaseSumAssured")


            ' Plan code 88 gives double the sum assured in the natural risk cover, 133 triple, and
            ' any other code single.
            If OleDBReader.Item("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf OleDBReader.Item("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If


            xbonusRate = OleDBReader.Item("ProjectedBonusRate")
            ' Bonus accrues per 1000 of sum assured for each year so far, e.g. rate 40, SA 100000,
            ' year 5 gives 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            ' FAB applies only from year 15. Until then FABrate keeps the zero set before the
            ' loop, so the FAB amount is 0.
            If PoltermCtr >= 15 Then

                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If

            xFABrate = FABrate
            ' Example: SA 100000 and FABrate 25 give 100000*25/1000 = 2500.
            xFABamount = Math.Round(((xSA * FABrate / 1000)))
            xlaRate = 0
            xlaAmount = 0
            xTRSA = OleDBReader.Item("TermSumAssured")
            xCIRsa = OleDBReader.Item("CIRSumAssured")
            XMode = OleDBReader.Item("PremiumMode")
            xModeFactor = 0
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then xModeFactor = 1
            If Mid(XMode, 1, 1) = "H" Then xModeFactor = 2
            If Mid(XMode, 1, 1) = "Q" Then xModeFactor = 4
            If Mid(XMode, 1, 1) = "M" Then xModeFactor = 12
            xAccAnnualPremium = (xaccsa / 1000) / xModeFactor
            If xAge <= 70 Then
                xaccsa = OleDBReader.Item("AccSumAssured")
            Else
                xaccsa = 0
            End If

            ' After the premium term all premiums are zero. Past age 70, the accident premium is
            ' removed from last year's modal premium, which xModalPremium still holds.
            If PoltermCtr > OleDBReader.Item("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
                xaccsa = 0
            ElseIf xAge > 70 Then
                xModalPremium = xModalPremium - xAccAnnualPremium
                xAnnualisedPremium = Math.Round(xModalPremium * xModeFactor)
                xaccsa = 0
            Else ''additional accident premiums 2010
                If Mid(XMode, 1, 1) = "Y" Then
                    xModalPremium = CDbl(OleDBReader.Item("BaseYlyPremium") + OleDBReader.Item("AccYlyPremium") + OleDBReader.Item("TRYlyPremium") + OleDBReader.Item("CIRYlyPremium") + OleDBReader.Item("CIRPWBYlyPremium"))
                    xAnnualisedPremium = xModalPremium
                ElseIf Mid(XMode, 1, 1) = "H" Then
                    xModalPremium = CDbl(OleDBReader.Item("BaseHlyPremium") + OleDBReader.Item("AccHlyPremium") + OleDBReader.Item("TRHlyPremium") + OleDBReader.Item("CIRHlyPremium") + OleDBReader.Item("CIRPWBHlyPremium"))

                    xAnnualisedPremium = xModalPremium * 2
                ElseIf Mid(XMode, 1, 1) = "Q" Then
                    xModalPremium = CDbl(OleDBReader.Item("BaseQlyPremium") + OleDBReader.Item("AccQlyPremium") + OleDBReader.Item("TRQlyPremium") + OleDBReader.Item("CIRQlyPremium") + OleDBReader.Item("CIRPWBQlyPremium"))

                    xAnnualisedPremium = xModalPremium * 4
                ElseIf Mid(XMode, 1, 3) = "Mon" Then
                    xModalPremium = CDbl(OleDBReader.Item("BaseMlyORDPremium") + OleDBReader.Item("AccMlyORDPremium") + OleDBReader.Item("TRMlyORDPremium") + OleDBReader.Item("CIRMlyORDPremium") + OleDBReader.Item("CIRPWBMlyORDPremium"))
                    xAnnualisedPremium = xModalPremium * 12
                ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                    xModalPremium = CDbl(OleDBReader.Item("BaseMlyECSPremium") + OleDBReader.Item("AccMlyECSPremium") + OleDBReader.Item("TRMlyECSPremium") + OleDBReader.Item("CIRMlyECSPremium") + OleDBReader.Item("CIRPWBMlyECSPremium"))
                    xAnnualisedPremium = xModalPremium * 12
                End If
            End If

            ''SBMAT
            SBMat = 0
            ' Once premiums have stopped, the full sum assured is the base, and bonus is added
            ' only from year 4, e.g. year 21, rate 40, SA 100000 gives 100000 + 40*100000*20/1000
            ' = 180000.
            If PoltermCtr > OleDBReader.Item("Premiumterm") Then
                SBMat = xSA
                If PoltermCtr <= 3 Then
                    SBMat = SBMat + 0
                Else
                    SBMat = SBMat + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)
                End If
                xSBMat = SBMat
                ' The surrender factor is looked up for completed years and returned in svfactor
                ' as a percentage.
                FindSVFactorEND(PoltermCtr - 1, OleDBReader.Item("PolicyTerm"))
                xSV = Math.Round(SBMat * svfactor / 100)
                xLoan = xSV * 0.9
                ' The loan is 90% of the surrender value rounded down to a multiple of 250, e.g.
                ' SV 12345 gives 11110.5, less 110.5, so 11000.
                xLoan = xLoan - (xLoan Mod 250)
            End If

            If PoltermCtr <= OleDBReader.Item("Premiumterm") Then
                ' Terms of 10 years or more have no surrender value in years 1 to 3. After that,
                ' the paid-up share (years paid / premium term) of the sum assured plus accrued
                ' bonus is used, e.g. year 6, term 20, SA 100000, rate 40 gives 25000 + 20000 =
                ' 45000.
                If OleDBReader.Item("Policyterm") > 9 Then
                    If PoltermCtr <> 1 And PoltermCtr <> 2 And PoltermCtr <> 3 Then '''''Eleventhrevision
                        SBMat = ((PoltermCtr - 1) / OleDBReader.Item("PremiumTerm")) * xSA
                        SBMat = SBMat + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)
                        xSBMat = SBMat
                        FindSVFactorEND(PoltermCtr - 1, OleDBReader.Item("PolicyTerm"))
                        xSV = Math.Round(SBMat * svfactor / 100)
                        xLoan = xSV * 0.9
                        xLoan = xLoan - (xLoan Mod 250)
                    Else
                        xSV = 0
                        xLoan = 0
                    End If
                Else

                    If OleDBReader.Item("Polterm") <> 5 Then
                        If OleDBReader.Item("Policyterm") > 5 And OleDBReader.Item("policyterm") < 10 Then
                            ' For terms of 6 to 9 years, years 1 and 2 have no surrender value or
                            ' loan.
                            If PoltermCtr = 1 Or PoltermCtr = 2 Then
                                xSV = 0  'new 02-19
                                xLoan = 0
                            ElseIf PoltermCtr <= 2 Then
                                SBMat = ((PoltermCtr - 1) / OleDBReader.Item("PremiumyTerm")) * xSA  ''yearly
                                xSBMat = SBMat
                                FindSVFactorEND(PoltermCtr, OleDBReader.Item("PolicyTerm"))
                                xSV = Math.Round(SBMat * svfactor / 100)
                                xLoan = xSV * 0.9
                                xLoan = xLoan - (xLoan Mod 250)

                            Else
                                SBMat = ((PoltermCtr - 1) / OleDBReader.Item("PremiumTerm")) * xSA  '' 40% to 60%
                                SBMat = SBMat + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)
                                xSBMat = SBMat
                                FindSVFactorEND(PoltermCtr - 1, OleDBReader.Item("PolicyTerm")) 'YEARLY
                                xSV = Math.Round(SBMat * svfactor / 100)
                                xLoan = xSV * 0.9
                                xLoan = xLoan - (xLoan Mod 250)

                            End If

                        End If


                    Else

                        ' For the 5-year case, year 1 has no value, years 2 and 3 use the paid-up
                        ' sum assured without bonus, and later years add the accrued bonus.
                        If PoltermCtr = 1 Then
                            xSV = 0  'new 02-19
                            xLoan = 0
                        ElseIf PoltermCtr <= 3 Then
                            SBMat = ((PoltermCtr - 1) / OleDBReader.Item("PremiumTerm")) * xSA
                            FindSVFactorEND(PoltermCtr - 1, OleDBReader.Item("PolicyTerm")) 'yearly
                            xSV = Math.Round(SBMat * svfactor / 100)
                            xLoan = xSV * 0.9
                            xLoan = xLoan - (xLoan Mod 250)

                        Else
                            SBMat = ((PoltermCtr - 1) / OleDBReader.Item("PremiumTerm")) * xSA  '' 40% to 60%
                            SBMat = SBMat + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)
                            xSBMat = SBMat
                            FindSVFactorEND(PoltermCtr - 1, OleDBReader.Item("PolicyTerm")) 'YEARLY
                            xSV = Math.Round(SBMat * svfactor / 100)
                            xLoan = xSV * 0.9
                            xLoan = xLoan - (xLoan Mod 250)
                        End If
                    End If
                End If

            End If

            ' The natural risk cover is the multiplied sum assured plus term rider cover, accrued
            ' bonus and FAB. The accident cover adds the accident sum assured, which is zero past
            ' age 70 or after the premium term.
            xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + (xBonusAmount) + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            ' The tax rate from TaxSlabSaved is dropped for mode S, for terms under 10 years, or
            ' when the sum assured is less than ten times the annual premium. After the premium
            ' term the premium is 0, so that ratio is infinite and does not zero the rate, but the
            ' capped premium is 0 anyway.
            Dim xtaxSaving As Double = TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then
                xtaxSaving = 0
            ElseIf OleDBReader.Item("PolicyTerm") < 10 Then
                xtaxSaving = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                xtaxSaving = 0
            End If
            Dim xTaxCal As Double
            xTaxCal = 0
            ' Only the first 100000 of annual premium counts, e.g. 120000 at 30% saves 30000.
            If xAnnualisedPremium <= 100000 Then
                xTaxCal = xAnnualisedPremium
            Else
                xTaxCal = 100000
            End If
            ZZtaxSaved = Math.Round(xTaxCal * xtaxSaving / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            ' WriteLineInCashFlowEND reads the shared fields set above, so every field for the
            ' year must be assigned before this call.
            Call WriteLineInCashFlowEND()

        Loop
        ' The connection is closed only after the loop, because the reader needs it open for every
        ' year.
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing
        OleDBCmd.Dispose()
        OleDBCmd = Nothing

        ' CommonMatRoutine runs once, after all yearly lines have been written.
        CommonMatRoutine()
    End Sub


End Class
