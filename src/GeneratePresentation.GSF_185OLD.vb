' Builds a year-by-year cash-flow projection for a policy presentation. One input row is read from
' inputtoPresentation by its two PSR numbers and its CSR number, and every policy year is computed
' from that single row. Each year's age, calendar year, premiums, surrender value, survival
' benefit, risk cover and tax saving are put in shared form fields, and WriteLineInCashFlowMB is
' called before the next year overwrites them. Entry ages 0 to 11 send the first few years through
' a rider-premium path. All other years follow the endowment path. After the loop, one more
' maturity row is inserted directly into CashFlowSheet.
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_185OLD(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        ' 30.7.2014
        Dim rsTempxl As OleDb.OleDbDataReader
        Dim cmdTempxl As OleDb.OleDbCommand
        Dim cmdTempxl2 As OleDb.OleDbCommand
        Dim cnnTempxl As OleDb.OleDbConnection
        Dim cnnTempxl2 As OleDb.OleDbConnection
        Dim QueryTemp As String
        Dim InsertQuery As String
        Dim EntryAge As Integer
        Dim PlanCode As String
        Dim Policyterm As Integer

        Dim PoltermMaxCtr As Integer
        Dim SA As Double
        Dim BaseSA As Double
        Dim RiskSA As Double
        Dim Age As Integer
        Dim XYears As Integer

        Dim BonusAmount As Double
        Dim Mat As Double
        Dim RP As Double
        Dim FAB As Double
        Dim ROP As Double
        Dim noofMDB As Integer
        Dim EMP As Double
        Dim DBA As Double
        Dim loan As Double
        Dim DED As Double
        Dim SBMat As Double
        Dim NaturalRiskCover As Double
        Dim AccidentRiskCover As Double
        Dim InvestmentPortion As Double
        Dim e As Double
        Dim Entrycase As Integer
        Dim basera As Double
        Dim BasicSA As Double
        Dim tempPolterm As Integer
        Dim tempPlancode As String
        Dim temp_ageproof As Boolean
        Dim accrider As Double
        Dim ServiceTax As Double
        Dim STaxRider As Double
        Dim roundeddod As Date
        Dim temp7Aug2014 As Double
        Dim temp8May2015 As Double
        Dim temp8jun2015 As Double
        Dim PremiumResult As Double

        ' OleDb binds ? placeholders by position, not by name, so the three AddWithValue calls
        ' below must stay in the order PSRNO1, psrno2, csrno.
        QueryTemp = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        cnnTempxl = New OleDb.OleDbConnection(m.strConnXLDB)
        If cnnTempxl.State = ConnectionState.Closed Then
            cnnTempxl.Open()
        End If
        cmdTempxl = New OleDb.OleDbCommand(QueryTemp, cnnTempxl)
        cmdTempxl.Parameters.AddWithValue("@psrno1", psrno1)
        cmdTempxl.Parameters.AddWithValue("@psrno2", psrno2)
        cmdTempxl.Parameters.AddWithValue("@csrno", csrno)
        rsTempxl = cmdTempxl.ExecuteReader
        ' The reader stays on this first matching row for the whole loop, and every policy year
        ' reads its inputs from it.
        rsTempxl.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        EntryAge = CInt(rsTempxl.Item("EntryAge"))
        PlanCode = (rsTempxl.Item("PlanCode"))
        Policyterm = rsTempxl.Item("policyterm")
        xSOcount = CInt(rsTempxl.Item("SettlementOptionNumber"))
        e = 0
        xNaturalRiskCover = 0
        Entrycase = 0
        ' Maps entry age to the number of opening years that use the rider-premium path. Age 12
        ' gives 0, age 11 gives 1, ages 3 to 10 give 2, age 2 gives 3, age 1 gives 4 and age 0
        ' gives 5. Any other age keeps the default of 0 and goes straight to the endowment path.
        If EntryAge = 12 Then
            Entrycase = 0
        End If
        If EntryAge = 11 Then
            Entrycase = 1
        End If
        If EntryAge = 10 Or EntryAge = 9 Or EntryAge = 8 Or EntryAge = 7 Or EntryAge = 6 Or EntryAge = 5 Then
            Entrycase = 2
        End If
        If EntryAge = 4 Then
            Entrycase = 2
        End If
        If EntryAge = 3 Then
            Entrycase = 2
        End If
        If EntryAge = 2 Then
            Entrycase = 3
        End If
        If EntryAge = 1 Then
            Entrycase = 4
        End If
        If EntryAge = 0 Then
            Entrycase = 5
        End If
        ' Runs once per policy year, with PoltermCtr going from 1 up to and including Policyterm.
        Do While PoltermCtr < Policyterm
            PoltermCtr += 1
            xPolterm = CInt(rsTempxl.Item("PolicyTerm"))
            xPrmTerm = CInt(rsTempxl.Item("PremiumTerm"))
            xPlanCode = (rsTempxl.Item("PlanCode"))
            xcsrno = CInt(rsTempxl.Item("CSRNo"))
            xpsrno1 = (rsTempxl.Item("psrno1"))
            xpsrno2 = (rsTempxl.Item("psrno2"))
            ' Age in the current year is the entry age plus the number of years already elapsed.
            xAge = (rsTempxl.Item("EntryAge") + (PoltermCtr - 1))
            ' Reads characters 7 to 10 of the DOC text as a number and adds the elapsed years. For
            ' example, "01/04/2014" in year 3 gives 2014 + 2 = 2016.
            xYear = Math.Round(Val(Mid(CStr(rsTempxl.Item("DOC")), 7, 4)) + (PoltermCtr - 1))
            xSA = CDbl(rsTempxl.Item("BaseSumAssured"))
            xsaMultiplier = 1
            xbonusRate = CDbl(rsTempxl.Item("ProjectedBonusRate"))
            xBonusAmount = 0
            ' FindFABrate is called from year 15 on, with the counter and sum assured. xFABrate is
            ' then set to 0 in every year, and the FAB amount below reads FABrate instead.
            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = 0
            xFABamount = Math.Round((xSA * FABrate) / 1000)
            xlaRate = 0 '0 = no loyalty, 1 = 0.5%, 2 = 1%,5---> 1.25%, 10---> 2.5% loyalty rate
            xlaAmount = 0
            xTRSA = CDbl(rsTempxl.Item("TermSumAssured"))
            xCIRsa = CDbl(rsTempxl.Item("CIRSumAssured"))

            XMode = CStr(rsTempxl.Item("PremiumMode"))
            Dim tempPrmTerm As Integer = CInt(rsTempxl.Item("Premiumterm"))
            Dim tempXmode As Integer
            tempXmode = 0
            ' Number of instalments per year for each mode letter: Y gives 1, H gives 2, Q gives 4
            ' and M gives 12. Any other letter leaves 0.
            If Mid(XMode, 1, 1) = "Y" Then
                tempXmode = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                tempXmode = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                tempXmode = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                tempXmode = 12
            End If
            Dim AccP As Double = 0
            Dim RiderPremium As Double = 0
            ' Accident sum assured is carried only while the life is 70 or younger.
            If xAge <= 70 Then
                xaccsa = CDbl(rsTempxl.Item("AccSumAssured"))
            Else
                xaccsa = 0
            End If

            ' Once the counter passes the premium term, no premium is payable and both premium
            ' fields are zero.
            If PoltermCtr > rsTempxl.Item("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                If xAge > 70 Then
                    ' AccP is zero here, so the previous year's modal premium is kept and
                    ' annualised with the mode factor.
                    xModalPremium -= AccP
                    xAnnualisedPremium = Math.Round(xModalPremium * tempXmode)
                Else
                    ' ********************** Addition of base premium and rider premiums - 18.04.2014 ************
                    If xAge >= 19 Then
                        ' Inside this branch the age is always between 19 and 70, so this test
                        ' always passes. Adults pay the base premium only.
                        If (xAge > 18 And xAge < 71) Then
                            If Mid(XMode, 1, 1) = "Y" Then
                                xModalPremium = CDbl(rsTempxl.Item("BaseYlyPremium"))
                                xAnnualisedPremium = xModalPremium
                            ElseIf Mid(XMode, 1, 1) = "H" Then
                                xModalPremium = CDbl(rsTempxl.Item("BaseHlyPremium"))
                                xAnnualisedPremium = xModalPremium * 2
                            ElseIf Mid(XMode, 1, 1) = "Q" Then
                                xModalPremium = (rsTempxl.Item("BaseQlyPremium"))
                                xAnnualisedPremium = xModalPremium * 4
                            ElseIf (Mid(XMode, 1, 3) = "Mon") Then '''''''''' For mandate old
                                xModalPremium = CDbl(rsTempxl.Item("BaseMlyORDPremium"))
                                xAnnualisedPremium = xModalPremium * 12
                            ElseIf (Mid(XMode, 1, 5) = "M-ECS") Then '''''''''' For ECS
                                xModalPremium = CDbl(rsTempxl.Item("BaseMlyECSPremium"))
                                xAnnualisedPremium = xModalPremium * 12
                            End If
                        End If
                        ' ********************** Addition of base premium and rider premiums - 18.04.2014 ************
                    Else
                        ' Under 19, the modal premium is base plus accident, term, CIR and child
                        ' PWB riders. RiderPremium is the annualised total minus the annualised
                        ' child PWB part.
                        If Mid(XMode, 1, 1) = "Y" Then
                            xModalPremium = (rsTempxl.Item("BaseYlyPremium") + rsTempxl.Item("AccYlyPremium") + rsTempxl.Item("TRYlyPremium") + rsTempxl.Item("CIRYlyPremium") + rsTempxl.Item("CHLDPWBYlyPremium"))
                            xAnnualisedPremium = xModalPremium
                            RiderPremium = xAnnualisedPremium - rsTempxl.Item("CHLDPWBYlyPremium")
                        ElseIf Mid(XMode, 1, 1) = "H" Then
                            xModalPremium = (rsTempxl.Item("BaseHlyPremium") + rsTempxl.Item("AccHlyPremium") + rsTempxl.Item("TRHlyPremium") + rsTempxl.Item("CIRHlyPremium") + rsTempxl.Item("CHLDPWBHlyPremium"))
                            xAnnualisedPremium = xModalPremium * 2
                            RiderPremium = xAnnualisedPremium - (rsTempxl.Item("CHLDPWBHlyPremium") * 2)
                        ElseIf Mid(XMode, 1, 1) = "Q" Then
                            xModalPremium = (rsTempxl.Item("BaseQlyPremium") + rsTempxl.Item("AccQlyPremium") + rsTempxl.Item("TRQlyPremium") + rsTempxl.Item("CIRQlyPremium") + rsTempxl.Item("CHLDPWBQlyPremium"))
                            xAnnualisedPremium = xModalPremium * 4
                            RiderPremium = xAnnualisedPremium - (rsTempxl.Item("CHLDPWBQlyPremium") * 4)
                        ElseIf (Mid(XMode, 1, 3) = "Mon") Then '''''''''' For mandate old
                            xModalPremium = (rsTempxl.Item("BaseMlyORDPremium") + rsTempxl.Item("AccMlyORDPremium") + rsTempxl.Item("TRMlyORDPremium") + rsTempxl.Item("CIRMlyORDPremium") + rsTempxl.Item("CHLDPWBMlyORDPremium"))
                            xAnnualisedPremium = xModalPremium * 12
                            RiderPremium = xAnnualisedPremium - (rsTempxl.Item("CHLDPWBMlyORDPremium") * 12)
                        ElseIf (Mid(XMode, 1, 5) = "M-ECS") Then '''''''''' For ECS
                            xModalPremium = (rsTempxl.Item("BaseMlyECSPremium") + rsTempxl.Item("AccMlyECSPremium") + rsTempxl.Item("TRMlyECSPremium") + rsTempxl.Item("CIRMlyECSPremium") + rsTempxl.Item("CHLDPWBMlyECSPremium"))
                            xAnnualisedPremium = xModalPremium * 12
                            RiderPremium = xAnnualisedPremium - (rsTempxl.Item("CHLDPWBMlyECSPremium") * 12)
                        End If
                    End If
                End If
                ' ********************** Addition of base premium and rider premiums - 18.04.2014 ************
            End If
            ' Provisional surrender value is 90% of the premiums paid in earlier years, and
            ' nothing is paid in years 1 to 3. For example, a premium of 10000 in year 5 gives
            ' 10000 × 4 × 0.9 = 36000. Both branches below replace this value.
            If PoltermCtr <> 1 And PoltermCtr <> 2 And PoltermCtr <> 3 Then
                Dim temp28April2015 As Double
                temp28April2015 = xAnnualisedPremium * (PoltermCtr - 1)
                xSV = Math.Round((temp28April2015 * 0.9))
                xLoan = 0
            Else
                xSV = 0
                xLoan = 0
            End If
            ' Endowment path, used once the opening rider-premium years are used up.
            If Entrycase <= 0 Then
                xBonusAmount = PoltermCtr * xSA * xbonusRate / 1000
                xNaturalRiskCover = xSA + (PoltermCtr * xSA * xbonusRate / 1000) + xFABamount
                xAccidentRiskCover = xNaturalRiskCover

                basera = 0
                If PoltermCtr - 1 < tempPrmTerm Then
                    ' While premiums are still due, the base for surrender value is paid-up sum
                    ' assured plus accrued bonus. For example, SA 100000, premium term 10, year 5
                    ' and bonus rate 40 give 40000 + 16000 = 56000. After the premium term it is
                    ' the full SA.
                    basera = ((xSA * (PoltermCtr - 1)) / tempPrmTerm) + ((xbonusRate * xSA * (PoltermCtr - 1)) / 1000)
                Else
                    basera = xSA
                End If
                ' svfactor is read just after this call and used as a percentage of basera.
                FindSVFactorEND(PoltermCtr, xPolterm)
                If PoltermCtr <= 3 Then
                    xSV = 0
                Else
                    xSV = Math.Round((basera * svfactor) / 100)
                End If

                ' e keeps the highest surrender value seen so far, so the projected value never
                ' falls from one year to the next.
                If (e >= xSV) Then
                    xSV = e
                Else
                    e = xSV
                End If

                xSBMat = 0
                ' Survival benefits are 25% of base SA four years before maturity, then 10% in
                ' each of the last four years. For example, SA 100000 over 20 years gives 25000 in
                ' year 16 and 10000 in years 17 to 20.
                If PoltermCtr = xPolterm - 4 Then
                    xSBMat = (rsTempxl.Item("BaseSumAssured") * 0.25)
                End If
                If PoltermCtr = xPolterm - 3 Then
                    xSBMat = (rsTempxl.Item("BaseSumAssured") * 0.1)
                End If
                If PoltermCtr = xPolterm - 2 Then
                    xSBMat = (rsTempxl.Item("BaseSumAssured") * 0.1)
                End If
                If PoltermCtr = xPolterm - 1 Then
                    xSBMat = (rsTempxl.Item("BaseSumAssured") * 0.1)
                End If
                If PoltermCtr = xPolterm - 0 Then
                    xSBMat = (rsTempxl.Item("BaseSumAssured") * 0.1)
                End If

            Else
                ' Rider-premium path. It uses up one opening year, grows the previous year's cover
                ' by 3% and adds this year's rider premium. The cover starts from 0 before the
                ' loop.
                Entrycase = Entrycase - 1
                xNaturalRiskCover = xNaturalRiskCover * 1.03
                xNaturalRiskCover = xNaturalRiskCover + RiderPremium
                xAccidentRiskCover = xNaturalRiskCover
                xBonusAmount = 0
                Dim temp28April2015 As Double
                temp28April2015 = RiderPremium * (PoltermCtr - 1)
                xSV = Math.Round((temp28April2015 * 0.9))
                ' In years 1 to 3 the surrender value from rider premiums is forced to zero.
                If (PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 3) Then
                    xSV = 0
                    xLoan = 0
                End If
            End If

            Dim TaxSlabSaved As Double
            Dim chEligible80Crate As Double
            Dim varBasePremiumforTaxSaved As Double


            TaxSlabSaved = m.TaxSlabSaved
            ' No tax saving applies for modes starting with "S", for policy terms under 10, or
            ' when SA is less than 10 times the annualised premium. A zero premium makes the
            ' Double ratio infinite, so the slab is kept in that case.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlabSaved = 0
            Else
                If rsTempxl.Item("PolicyTerm") < 10 Then
                    TaxSlabSaved = 0
                Else
                    If xSA / xAnnualisedPremium < 10 Then
                        TaxSlabSaved = 0
                    End If
                End If
            End If

            chEligible80Crate = 0
            ' 7aug2014
            If xAnnualisedPremium <= 100000 Then
                chEligible80Crate = xAnnualisedPremium
            Else
                chEligible80Crate = 100000
            End If
            ' 7aug2014
            ZZtaxSaved = Math.Round((chEligible80Crate * TaxSlabSaved / 100))
            ZZAnnualisedPremiumPT = xAnnualisedPremium - (ZZtaxSaved)
            xPlanCode = CStr(rsTempxl.Item("plancode"))

            xPolterm = CInt(rsTempxl.Item("PolicyTerm"))
            xPrmTerm = CInt(rsTempxl.Item("PremiumTerm"))
            ' Called once per policy year, after every field for that year has been set.
            WriteLineInCashFlowMB()
        Loop
        cnnTempxl.Close()
        cnnTempxl.Dispose()
        cnnTempxl = Nothing
        cmdTempxl.Dispose()
        cmdTempxl = Nothing

        ' Maturity row. The FAB rate comes from Mainpr's text box, and the bonus covers the full
        ' policy term.
        xFABamount = (Val(Mainpr.txtFABrate.Text) * Val(xSA)) / 1000
        xBonusAmount = (xSA * xbonusRate * xPolterm) / 1000
        ' Age and year move one past the last loop year to date the maturity entry.
        xAge = xAge + 1
        xYear = xYear + 1


        ' For example, SA 100000, bonus rate 40 over 20 years and FAB rate 5 give 80000 in bonus
        ' and 500 in FAB. SBMat is then 50000 + 500 + 80000 = 130500.
        xSBMat = xSA * 0.5 + xFABamount + xBonusAmount
        InsertQuery = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        ' Most values are concatenated into the SQL text. Only the four ? placeholders are bound:
        ' xpsr1, xpsr2, xMode and xplancode, in that order.
        InsertQuery = InsertQuery & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium,xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode" & ")" & "values(" & "?,?," & xcsrno & "," & xAge & "," & xYear & "," & xSA & "," & xmult & "," & xbonusRate & "," & xBonusAmount & "," & xFABrate & "," & xFABamount & "," & xlaRate & "," & xlaAmount & "," & xaccsa & "," & xTRSA & "," & xCIRsa & ",?," & xModalPremium & "," & xAnnualisedPremium & "," & ZZtaxSaved & "," & ZZAnnualisedPremiumPT & "," & xSV & "," & xLoan & "," & xSBMat & "," & xNaturalRiskCover & "," & xAccidentRiskCover & "," & xPolterm & "," & xPrmTerm & ",?)"
        cnnTempxl2 = New OleDb.OleDbConnection(m.strConnXLDB)
        If cnnTempxl2.State = ConnectionState.Closed Then
            cnnTempxl2.Open()
        End If
        cmdTempxl2 = New OleDb.OleDbCommand(InsertQuery, cnnTempxl2)
        ' These calls must follow the order of the ? placeholders in InsertQuery, because OleDb
        ' ignores the parameter names.
        cmdTempxl2.Parameters.AddWithValue("@xpsr1", xpsrno1)
        cmdTempxl2.Parameters.AddWithValue("@xpsr2", xpsrno2)
        cmdTempxl2.Parameters.AddWithValue("@xMode", XMode)
        cmdTempxl2.Parameters.AddWithValue("@xplancode", xPlanCode)
        cmdTempxl2.ExecuteNonQuery()
        cnnTempxl2.Close()
        cnnTempxl2.Dispose()
        cnnTempxl2 = Nothing
        cmdTempxl2.Dispose()
        cmdTempxl2 = Nothing
    End Sub

End Class
