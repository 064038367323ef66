' Projects a policy's yearly cash flow from one stored input row and then adds a maturity line.
' The procedure reads the row over an OleDb connection and walks policy years from one to the
' policy term. For each year it works out age, calendar year, cover, modal and annualised premium,
' surrender value and tax saving into form-level fields, then hands the year to
' WriteLineInCashFlowEND168. After the loop it compounds the last annualised premium at the
' projected rate and inserts the result as a closing CashFlowSheet row through a second
' connection. That row reuses values from the final loop year, so the insert has to come after the
' loop.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads one inputtoPresentation row keyed by psrno1, psrno2 and csrno. It writes one cash-flow
    ''' line per policy year through WriteLineInCashFlowEND168, then inserts one closing
    ''' maturity row.
    ''' </summary>
    Private Sub GSF_807(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        Dim XmodFactor As Integer
        Dim strSelect, strInsert As String
        Dim eCmd, cCmd As OleDbCommand
        Dim A0, cConnXLDB As OleDbConnection
        Dim aR As OleDbDataReader
        Dim deductibleCost, svCalcMid, taxAblePercentArea, xSamount_TRP As Double
        strSelect = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        A0 = New OleDbConnection(m.strConnXLDB)
        With A0
            If .State = ConnectionState.Closed Then .Open()
        End With
        eCmd = New OleDbCommand(strSelect, A0)
        ' OleDb binds "?" placeholders by position, so these three values must be added in the
        ' same order as PSRNO1, psrno2 and csrno appear in the query; a Nothing key is sent as an
        ' empty string.
        eCmd.Parameters.AddWithValue("?", If(psrno1, ""))
        eCmd.Parameters.AddWithValue("?", If(psrno2, ""))
        eCmd.Parameters.AddWithValue("?", csrno)
        aR = eCmd.ExecuteReader
        ' Only the first matching row is read, and every per-year value below comes from that row.
        aR.Read()
        ' These form-level counters and rates are reset so nothing carries over from an earlier
        ' call.
        PoltermCtr = 0
        xbonusRate = 0.0
        xFABrate = 0.0
        FABrate = 0.0
        xSBMat = 0


        ' PoltermCtr runs from 1 to Policyterm, so each pass is one policy year.
        Do While PoltermCtr < aR("Policyterm")
            PoltermCtr += 1
            xcsrno = aR("CSRNo")
            xpsrno1 = aR("psrno1")
            xpsrno2 = aR("psrno2")
            xSOcount = aR("SettlementOptionNumber")

            ' Age and year grow by one per policy year: with entry age 30, year 3 gives age 32.
            xAge = aR("EntryAge") + (PoltermCtr - 1)

            ' The calendar year is read from characters 7 to 10 of DOC, so "15/06/2010" gives
            ' 2010, and year 3 of the policy gives 2012.
            xYear = Val(Mid(aR("DOC"), 7, 4)) + (PoltermCtr - 1)

            xSA = aR("BaseSumAssured")
            xprojectedLA = aR("ProjectedLA")

            ' Plan 88 triples nothing but doubles the sum assured in the risk cover, plan 133
            ' triples it, and every other plan uses it once.
            If aR("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf aR("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If

            xbonusRate = aR("ProjectedBonusRate")
            ' The rate read from the row is replaced by zero, so the bonus amount here and the
            ' bonus terms in the surrender value evaluate to zero.
            xbonusRate = 0
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            If PoltermCtr >= 15 Then
                Call FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If

            ' FABrate is set to zero after the lookup, so xFABrate and xFABamount are zero in
            ' every year.
            FABrate = 0
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = 0
            xlaAmount = 0

            xTRSA = aR("TermSumAssured")
            xCIRsa = aR("CIRSumAssured")
            XMode = aR("PremiumMode")

            XmodFactor = 0
            ' Yearly and single modes pay once a year, half-yearly twice, quarterly four times,
            ' and both "Mon" and "M-ECS" twelve times, since both begin with M.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                XmodFactor = 1
            Else : If Mid(XMode, 1, 1) = "H" Then
                    XmodFactor = 2
                Else : If Mid(XMode, 1, 1) = "Q" Then
                        XmodFactor = 4
                    Else : If Mid(XMode, 1, 1) = "M" Then
                            XmodFactor = 12
                        End If
                    End If
                End If
            End If

            ' xaccsa still holds the value from the previous year or an earlier call, because it
            ' is reassigned only below. For example, 100000 yearly gives 100 and, halved and
            ' rounded, 50.
            deductibleCost = xaccsa / 1000 / XmodFactor
            deductibleCost = Math.Round(deductibleCost / 2)


            ' Accident sum assured applies only up to age 70.
            If xAge <= 70 Then
                xaccsa = aR("AccSumAssured")

            Else : xaccsa = 0
            End If

            ' Once the premium term has passed, no premium is due.
            If PoltermCtr > aR("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else : If xAge > 70 Then
                    xModalPremium -= deductibleCost
                    xAnnualisedPremium = Math.Round(xModalPremium * XmodFactor)
                Else : If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = aR("BaseYlyPremium") + aR("AccYlyPremium") + aR("TRYlyPremium") + aR("CIRYlyPremium") + aR("cirPWBYlyPremium") + aR("STYlyPremium")
                        xAnnualisedPremium = xModalPremium
                    Else : If Mid(XMode, 1, 1) = "H" Then
                            xModalPremium = aR("BaseHlyPremium") + aR("AccHlyPremium") + aR("TRHlyPremium") + aR("CIRHlyPremium") + aR("cirPWBHlyPremium")
                            xAnnualisedPremium = xModalPremium * 2
                        Else : If Mid(XMode, 1, 1) = "Q" Then
                                xModalPremium = aR("BaseQlyPremium") + aR("AccQlyPremium") + aR("TRQlyPremium") + aR("CIRQlyPremium") + aR("cirPWBQlyPremium")
                                xAnnualisedPremium = xModalPremium * 4
                            Else : If Mid(XMode, 1, 3) = "Mon" Then
                                    xModalPremium = aR("BaseMlyORDPremium") + aR("AccMlyORDPremium") + aR("TRMlyORDPremium") + aR("CIRMlyORDPremium") + aR("cirPWBMlyORDPremium")
                                    xAnnualisedPremium = xModalPremium * 12
                                Else : If Mid(XMode, 1, 5) = "M-ECS" Then
                                        xModalPremium = aR("BaseMlyECSPremium") + aR("AccMlyECSPremium") + aR("TRMlyECSPremium") + aR("CIRMlyECSPremium") + aR("cirPWBMlyECSPremium")
                                        xAnnualisedPremium = xModalPremium * 12
                                    Else : If Mid(XMode, 1, 1) = "S" Then
                                            xModalPremium = aR("BaseSinglePremium") + aR("AccSinglePremium") + aR("TRSinglePremium") + aR("CIRSinglePremium")
                                            xAnnualisedPremium = xModalPremium * 1
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            'SV calculation

            svCalcMid = 0
            ' With a premium term of one, year 1 has no surrender value and later years get 90% of
            ' the annualised premium.
            If aR("PremiumTerm") = 1 Then
                If PoltermCtr <= 1 Then
                    xSV = 0
                Else : xSV = Math.Round(xAnnualisedPremium * 0.9)
                End If
            Else : If aR("Policyterm") > 9 Then
                    ' For terms above 9, the first three years carry no surrender value.
                    If Not (PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 3) Then
                        ' The paid-up share of the sum assured is scaled by the factor: term 20,
                        ' year 5 and sum assured 100000 give 4/20 × 100000 = 20000, and then xSV =
                        ' round(20000 × svfactor / 100).
                        svCalcMid = ((PoltermCtr - 1) / aR("PolicyTerm")) * xSA
                        svCalcMid += xbonusRate * xSA * (PoltermCtr - 1) / 1000
                        Call FindSVFactorEND(PoltermCtr - 1, aR("PolicyTerm"))
                        xSV = Math.Round(svCalcMid * svfactor / 100)
                        xLoan = xSV * 0.9
                        ' The loan is cut down to a multiple of 250: an xSV of 12345 gives
                        ' 11110.5, minus 110.5, leaving 11000.
                        xLoan -= xLoan Mod 250
                    Else
                        xSV = 0
                        xLoan = 0
                    End If
                Else : If aR("Policyterm") <> 5 Then
                        ' Terms of 6 to 9 give no value in years 1 and 2; later years use the
                        ' formula that includes the bonus.
                        If (aR("Policyterm") > 5) And (aR("policyterm") < 10) Then
                            If PoltermCtr = 1 Or PoltermCtr = 2 Then
                                xSV = 0
                                xLoan = 0
                            Else : If PoltermCtr <= 2 Then
                                    svCalcMid = ((PoltermCtr - 1) / aR("PolicyTerm")) * xSA
                                    Call FindSVFactorEND(PoltermCtr, aR("PolicyTerm"))
                                    xSV = Math.Round(svCalcMid * svfactor / 100)
                                    xLoan = xSV * 0.9
                                    xLoan -= xLoan Mod 250
                                Else
                                    svCalcMid = ((PoltermCtr - 1) / aR("PolicyTerm")) * xSA
                                    svCalcMid += xbonusRate * xSA * (PoltermCtr - 1) / 1000
                                    Call FindSVFactorEND(PoltermCtr - 1, aR("PolicyTerm"))
                                    xSV = Math.Round(svCalcMid * svfactor / 100)
                                    xLoan = xSV * 0.9
                                    xLoan -= xLoan Mod 250
                                End If
                            End If
                        End If
                    Else
                        ' For a term of exactly 5, year 1 is zero, years 2 and 3 leave out the
                        ' bonus term, and later years include it.
                        If PoltermCtr = 1 Then
                            xSV = 0
                            xLoan = 0
                        Else : If PoltermCtr <= 3 Then
                                svCalcMid = ((PoltermCtr - 1) / aR("PolicyTerm")) * xSA
                                Call FindSVFactorEND(PoltermCtr - 1, aR("PolicyTerm"))
                                xSV = Math.Round(svCalcMid * svfactor / 100)
                                xLoan = xSV * 0.9
                                xLoan -= xLoan Mod 250
                            Else
                                svCalcMid = ((PoltermCtr - 1) / aR("PolicyTerm")) * xSA
                                svCalcMid += xbonusRate * xSA * (PoltermCtr - 1) / 1000
                                Call FindSVFactorEND(PoltermCtr - 1, aR("PolicyTerm"))
                                xSV = Math.Round(svCalcMid * svfactor / 100)
                                xLoan = xSV * 0.9
                                xLoan -= xLoan Mod 250
                            End If
                        End If
                    End If
                End If
            End If

            ' The loan worked out above is overwritten here, so every written line carries a zero
            ' loan.
            xLoan = 0
            'values of natural and Accident
            xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount
            ' Accident cover adds the accident sum assured on top of the natural cover. For
            ' example, plan 88 with 100000 sum assured and 50000 term cover gives a natural cover
            ' of 250000 before bonus and FAB.
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            taxAblePercentArea = m.TaxSlabSaved

            ' Tax saving is dropped for single mode, for terms below 10, and when the sum assured
            ' is less than ten times the annualised premium, as with 100000 against 12000.
            If Mid(XMode, 1, 1) = "S" Then
                taxAblePercentArea = 0
            Else : If aR("PolicyTerm") < 10 Then
                    taxAblePercentArea = 0
                Else : If xSA / xAnnualisedPremium < 10 Then
                        taxAblePercentArea = 0
                    End If
                End If
            End If


            xSamount_TRP = 0
            ' Only up to 100000 of premium counts toward the tax saving: a premium of 120000 at
            ' 30% saves 30000 and leaves 90000.
            xSamount_TRP = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)

            ZZtaxSaved = Math.Round(xSamount_TRP * taxAblePercentArea / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            xPlanCode = aR("plancode")
            xPolterm = aR("PolicyTerm")
            xPrmTerm = aR("PremiumTerm")

            ' The call takes no arguments; the year's values are passed through the form-level
            ' fields assigned above.
            Call WriteLineInCashFlowEND168()
        Loop

        ' The read connection is closed before a separate connection is opened for the insert.
        A0.Close()
        A0.Dispose()
        A0 = Nothing
        eCmd.Dispose()
        eCmd = Nothing

        ' Age and year move one step past the final policy year for the maturity row.
        xAge += 1
        xYear += 1
        Dim i As Integer = 0
        Dim intperiod As Integer = 0

        Dim Laper As Double
        Dim aa As Double = 0
        ' The projected rate is a percentage, so 8 becomes 0.08.
        Laper = xprojectedLA / 100

        If Mid(XMode, 1, 1) <> "S" Then
            ' Each year's premium is compounded over its remaining years, and only the growth is
            ' summed. For P 10000 at 8% over two years: 1664 + 800 = 2464. P is the annualised
            ' premium left by the final loop year, which is zero when that year is past the
            ' premium term.
            Do While i < xPolterm
                i += 1

                intperiod = xPolterm - i + 1
                aa = aa + (xAnnualisedPremium * ((1 + Laper) ^ intperiod)) - xAnnualisedPremium
            Loop
        Else : intperiod = xPolterm
            ' A single premium is compounded once over the full term, and only the growth is kept.
            aa = (xAnnualisedPremium * ((1 + Laper) ^ intperiod)) - xAnnualisedPremium
        End If

        xprojectedLA = Math.Round(aa + 0)
        ' xprojectedLA now holds an amount rather than a rate, and maturity equals sum assured
        ' plus that growth.
        xSBMat = xSA + xprojectedLA

        ' Apart from csrno, age, year, maturity, the terms and the three parameters, every column
        ' is written as zero, and xMode is written as the text '0'.
        strInsert = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate," _
        & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa," _
        & "xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT," _
        & " xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values(" _
        & "?,?," & xcsrno & "," & xAge & "," & xYear & "," & 0 & "," & 0 & "," & 0 & "," _
        & 0 & "," & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & "," & 0 & ",'" & 0 & "'," _
        & 0 & "," & 0 & "," & 0 & "," & 0 & "," & 0 & "," & 0 & "," & xSBMat & "," & 0 & "," & 0 & "," & xPolterm & "," & xPrmTerm & ",?)"
        cConnXLDB = New OleDbConnection(m.strConnXLDB)
        With cConnXLDB
            If .State = ConnectionState.Closed Then .Open()
        End With

        cCmd = New OleDbCommand(strInsert, cConnXLDB)
        ' These values fill the three "?" placeholders by position: psr1, psr2 and then plancode
        ' at the end.
        cCmd.Parameters.AddWithValue("?", If(xpsrno1, ""))
        cCmd.Parameters.AddWithValue("?", If(xpsrno2, ""))
        cCmd.Parameters.AddWithValue("?", If(xPlanCode, ""))
        cCmd.ExecuteNonQuery()

        cConnXLDB.Close()
        cConnXLDB.Dispose()
        cConnXLDB = Nothing

        cCmd.Dispose()
        cCmd = Nothing

    End Sub
End Class
