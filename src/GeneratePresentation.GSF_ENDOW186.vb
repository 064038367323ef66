' Builds a year-by-year cash-flow projection for an endowment proposal and writes it out as rows,
' one per policy year plus a final maturity row. GSF_ENDOW186 reads one input row, then on each
' pass of its loop fills the form-level x* fields and hands them to WriteLineInCashFlowEND. Along
' the way it calls FindSVFactorEND and FindFABrate, which share state with it through fields such
' as svfactor and FABrate. After the loop it inserts the maturity row into CashFlowSheet directly.
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

#Region "Variables relating to proposal"

#End Region

#Region "Variables relating to cashflow sheet"

#End Region

#Region "Generation of cash flow for new endowment products"

    ''' <summary>
    ''' Takes the proposal keys psrno1 and psrno2 and the row number csrno, and projects every
    ''' policy year from the first matching inputtoPresentation row.
    ''' </summary>
    Private Sub GSF_ENDOW186(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strii As String
        ' OleDb binds ? markers by position, not by name, so the two AddWithValue calls below must
        ' stay in this order; csrno is an Integer and is joined into the text instead.
        strii = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno
        Dim OleDbCon As OleDb.OleDbConnection
        OleDbCon = New OleDb.OleDbConnection(m.strConnXLDB)
        If OleDbCon.State = ConnectionState.Closed Then OleDbCon.Open()
        Dim cmdXL As OleDb.OleDbCommand
        cmdXL = New OleDb.OleDbCommand(strii, OleDbCon)
        cmdXL.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmdXL.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        Dim dr As OleDb.OleDbDataReader
        dr = cmdXL.ExecuteReader
        ' The result of Read is not checked, so with no matching row the first dr.Item access
        ' throws and only the Finally cleanup runs.
        dr.Read()
        ' These counters and rates are form fields, so they must be cleared here or values from an
        ' earlier call carry over.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        Dim SBPremY1, SBPremY2, SBPremY3, SBPremY4, SBPremY5, SBbasepremium, ZZbonusbasepremium, ZZbonusoption As Double
        Dim optionF As Double
        SBbasepremium = 0 : SBPremY1 = 0 : SBPremY2 = 0 : SBPremY3 = 0 : SBPremY4 = 0 : SBPremY5 = 0 : ZZbonusbasepremium = 0
        Try
        ' ProjectedFAB is read once, before the loop; it is used only for the maturity row after
        ' the reader is closed.
        optionF = dr.Item("ProjectedFAB")
        ' Each pass is one policy year, with PoltermCtr running from 1 up to Policyterm.
        Do While PoltermCtr < dr.Item("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xcsrno = dr.Item("CSRNo")
            xpsrno1 = dr.Item("psrno1")
            xpsrno2 = dr.Item("psrno2")
            xSOcount = dr.Item("SettlementOptionNumber")
            xAge = dr.Item("EntryAge") + (PoltermCtr - 1)
            ' Takes characters 7 to 10 of DOC as the start year, which fits a dd/mm/yyyy string.
            xYear = Val(Mid(dr.Item("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = dr.Item("BaseSumAssured")
            xsaMultiplier = 1.0#
            xbonusRate = dr.Item("ProjectedBonusRate")
            xlaRate = 0
            xlaAmount = 0
            xTRSA = dr.Item("TermSumAssured")
            xCIRsa = dr.Item("CIRSumAssured")
            XMode = dr.Item("PremiumMode")
            Dim ModetoPremind As Integer = 0
            ' Maps the first letter of the mode to instalments per year: Y or S gives 1, H gives
            ' 2, Q gives 4, M gives 12, and any other letter leaves 0.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                ModetoPremind = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                ModetoPremind = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                ModetoPremind = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                ModetoPremind = 12
            End If
            Dim xaccPerMode As Double = xaccsa / 1000 / ModetoPremind
            ' Clearing xaccsa makes the accident cover computed further down equal to the natural
            ' cover.
            xaccsa = 0
            ' In year 1, Y mode reads BaseYlyPremium and H mode doubles BaseQlyPremium; any other
            ' mode keeps whatever xAnnualisedPremium already held.
            If PoltermCtr = 1 Then
                If Mid(XMode, 1, 1) = "Y" Then
                    xAnnualisedPremium = dr.Item("BaseYlyPremium")
                ElseIf Mid(XMode, 1, 1) = "H" Then
                    xAnnualisedPremium = dr.Item("BaseQlyPremium")
                    xAnnualisedPremium = xAnnualisedPremium * 2
                End If
                SBPremY1 = xAnnualisedPremium
                ZZbonusbasepremium = 0
                SBbasepremium = 0
            ElseIf PoltermCtr <= dr.Item("Premiumterm") Then
                ' Accrued bonus adds round(premium of year k × years since k × bonus rate / 1000)
                ' over each earlier year k. For example, in year 3 with 10000 paid in each of
                ' years 1 and 2 and a rate of 50, that is 1000 + 500 = 1500.
                If PoltermCtr = 2 Then
                    If Mid(XMode, 1, 1) = "Y" Then
                        xAnnualisedPremium = dr.Item("BaseHlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xAnnualisedPremium = dr.Item("BaseMlyECSPremium")
                        xAnnualisedPremium = xAnnualisedPremium * 2
                    End If
                    SBPremY2 = xAnnualisedPremium
                    ZZbonusbasepremium = Math.Round((SBPremY1 * (PoltermCtr - 1) * xbonusRate / 1000))
                End If
                If PoltermCtr = 3 Then
                    If Mid(XMode, 1, 1) = "Y" Then
                        xAnnualisedPremium = dr.Item("BaseHlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xAnnualisedPremium = dr.Item("BaseMlyECSPremium")
                        xAnnualisedPremium = xAnnualisedPremium * 2
                    End If
                    SBPremY3 = xAnnualisedPremium
                    ZZbonusbasepremium = Math.Round((SBPremY1 * (PoltermCtr - 1) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY2 * (PoltermCtr - 2) * xbonusRate / 1000))
                End If
                If PoltermCtr = 4 Then
                    If Mid(XMode, 1, 1) = "Y" Then
                        xAnnualisedPremium = dr.Item("BaseHlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xAnnualisedPremium = dr.Item("BaseMlyECSPremium")
                        xAnnualisedPremium = xAnnualisedPremium * 2
                    End If
                    SBPremY4 = xAnnualisedPremium
                    ZZbonusbasepremium = Math.Round((SBPremY1 * (PoltermCtr - 1) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY2 * (PoltermCtr - 2) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY3 * (PoltermCtr - 3) * xbonusRate / 1000))
                End If
                If PoltermCtr = 5 Then
                    If Mid(XMode, 1, 1) = "Y" Then
                        xAnnualisedPremium = dr.Item("BaseHlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xAnnualisedPremium = dr.Item("BaseMlyECSPremium")
                        xAnnualisedPremium = xAnnualisedPremium * 2
                    End If
                    SBPremY5 = xAnnualisedPremium
                    ZZbonusbasepremium = Math.Round((SBPremY1 * (PoltermCtr - 1) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY2 * (PoltermCtr - 2) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY3 * (PoltermCtr - 3) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY4 * (PoltermCtr - 4) * xbonusRate / 1000))
                End If
            End If
            ' After the premium term ends, only premium terms of 3, 4 or 5 refresh the last
            ' premium slot and keep the bonus growing. For other terms, ZZbonusbasepremium keeps
            ' its last value, which also happens for years 6 and later inside a longer premium
            ' term.
            If PoltermCtr > dr.Item("Premiumterm") Then
                If dr.Item("Premiumterm") = 5 Then
                    If Mid(XMode, 1, 1) = "Y" Then
                        xAnnualisedPremium = dr.Item("BaseHlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xAnnualisedPremium = dr.Item("BaseMlyECSPremium")
                        xAnnualisedPremium = xAnnualisedPremium * 2
                    End If
                    SBPremY5 = xAnnualisedPremium
                    ZZbonusbasepremium = Math.Round((SBPremY1 * (PoltermCtr - 1) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY2 * (PoltermCtr - 2) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY3 * (PoltermCtr - 3) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY4 * (PoltermCtr - 4) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY5 * (PoltermCtr - 5) * xbonusRate / 1000))
                End If
                If dr.Item("Premiumterm") = 4 Then
                    If Mid(XMode, 1, 1) = "Y" Then
                        xAnnualisedPremium = dr.Item("BaseHlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xAnnualisedPremium = dr.Item("BaseMlyECSPremium")
                        xAnnualisedPremium = xAnnualisedPremium * 2
                    End If
                    SBPremY4 = xAnnualisedPremium
                    ZZbonusbasepremium = Math.Round((SBPremY1 * (PoltermCtr - 1) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY2 * (PoltermCtr - 2) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY3 * (PoltermCtr - 3) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY4 * (PoltermCtr - 4) * xbonusRate / 1000))
                End If
                If dr.Item("Premiumterm") = 3 Then
                    If Mid(XMode, 1, 1) = "Y" Then
                        xAnnualisedPremium = dr.Item("BaseHlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xAnnualisedPremium = dr.Item("BaseMlyECSPremium")
                        xAnnualisedPremium = xAnnualisedPremium * 2
                    End If
                    SBPremY3 = xAnnualisedPremium
                    ZZbonusbasepremium = Math.Round((SBPremY1 * (PoltermCtr - 1) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY2 * (PoltermCtr - 2) * xbonusRate / 1000))
                    ZZbonusbasepremium = ZZbonusbasepremium + Math.Round((SBPremY3 * (PoltermCtr - 3) * xbonusRate / 1000))
                End If
            End If
            ' The five yearly premium slots add up to the total premium paid so far, which is the
            ' base for surrender value and FAB.
            SBbasepremium = SBPremY1 + SBPremY2 + SBPremY3 + SBPremY4 + SBPremY5
            xBonusAmount = 0
            xFABamount = 0
            ' This runs after the slots are filled, so the slots keep the premium while the row
            ' shows zero premium.
            If PoltermCtr > dr.Item("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            End If
            Dim ZZbonusbase As Double = 0
            Dim ZZbonusadd As Double = 0
            If PoltermCtr = 1 Then
                xSV = 0 : xLoan = 0 : xSBMat = 0
            ElseIf PoltermCtr > 3 And PoltermCtr <= Val(dr.Item("Policyterm")) Then
                xBonusAmount = ZZbonusbasepremium
                ZZbonusbase = SBbasepremium + ZZbonusbasepremium
                FindSVFactorEND((PoltermCtr - 1), dr.Item("PolicyTerm"))
                ' The formula uses svfactor as FindSVFactorEND leaves it, taken as a percentage of
                ' premiums plus bonus.
                ZZbonusadd = (ZZbonusbase * svfactor) / 100
                xSV = Math.Round(ZZbonusadd)
                xLoan = xSV * 0.9
                ' The loan is 90% of the surrender value, rounded down to a multiple of 250. For
                ' example, a value of 12345 gives 11110.5, minus 110.5, which is 11000.
                xLoan = xLoan - (xLoan Mod 250)
                If PoltermCtr < 4 Then
                    xLoan = 0
                End If
                If PoltermCtr >= 15 Then
                    FindFABrate((PoltermCtr), (SBbasepremium))
                Else
                    xFABrate = 0
                End If
                ' FABrate is forced to zero here, so the yearly FAB amount is always zero whatever
                ' FindFABrate set.
                FABrate = 0
                xFABrate = FABrate
                xFABamount = Math.Round((ZZbonusbasepremium * FABrate) / 1000)

            End If
            ' Natural risk cover is the sum assured (multiplier 1) plus the term sum assured, the
            ' accrued bonus and the FAB amount.
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + ZZbonusbasepremium + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover
            Dim ZZTemp1 As Double
            ZZTemp1 = m.TaxSlabSaved
            ' The tax-slab percentage counts only for a non-S mode, a policy term of 10 or more,
            ' and a sum assured of at least ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                ZZTemp1 = 0
            Else
                If dr.Item("PolicyTerm") < 10 Then
                    ZZTemp1 = 0
                Else
                    If xSA / xAnnualisedPremium < 10 Then
                        ZZTemp1 = 0
                    End If
                End If
            End If
            Dim ZZ100Prem As Double = 0
            ' The premium that counts for tax is capped at 100000. For example, a 150000 premium
            ' at a 30% slab saves 30000.
            If xAnnualisedPremium <= 100000 Then
                ZZ100Prem = xAnnualisedPremium
            Else
                ZZ100Prem = 100000
            End If
            ZZtaxSaved = Math.Round((ZZ100Prem * ZZTemp1) / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            xPlanCode = dr.Item("plancode")
            xPolterm = dr.Item("PolicyTerm")
            xPrmTerm = dr.Item("PremiumTerm")
            ' WriteLineInCashFlowEND receives this year's values through the form fields set
            ' above, so every field it needs must be assigned before this call.
            WriteLineInCashFlowEND()
        Loop
        Finally
        ' Cleanup runs even if a field read throws. There is no Catch, so the exception still
        ' propagates to the caller.
        dr.Close()
        OleDbCon.Close()
        OleDbCon.Dispose()
        OleDbCon = Nothing
        cmdXL.Dispose()
        cmdXL = Nothing
        End Try
        ' The maturity row sits one year after the last policy year, reusing the age and year from
        ' the loop's final pass.
        xAge = xAge + 1.0#
        xYear = xYear + 1
        FABrate = 0
        If FABrate = 0 Then FABrate = optionF
        ' The maturity FAB uses ProjectedFAB on the total premiums. For example, 50000 paid at a
        ' rate of 40 gives 2000.
        xFABamount = Math.Round((SBbasepremium * FABrate) / 1000)
        ' Maturity is the total premiums plus the accrued bonus plus the FAB amount.
        xSBMat = SBPremY1 + SBPremY2 + SBPremY3 + SBPremY4 + SBPremY5 + ZZbonusbasepremium + xFABamount
        strii = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        strii = strii & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium," _
         & "xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT ," _
         & "xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover," _
         & "xpolterm, xprmterm, xplancode)values("
        ' Apart from the key fields, age, year, maturity amount and terms, every column is written
        ' as a literal zero, and xMode gets the string '0'.
        strii = strii & "?,?," _
         & xcsrno & "," & xAge & "," & xYear & "," _
         & 0 & "," & 0 & "," & 0 & ","
        strii = strii & 0 & "," & 0 & "," & 0 & ",0,0," _
         & 0 & "," & 0 & "," & 0 & ",'" & 0 & "'," & 0 & "," _
         & 0 & ",0,0," & 0 & "," & 0 & "," & xSBMat & "," & 0 & "," & 0 & "," _
         & xPolterm & "," & xPrmTerm & ",?)"
        Dim OleDbCon1 As OleDb.OleDbConnection
        OleDbCon1 = New OleDb.OleDbConnection(m.strConnXLDB)
        If OleDbCon1.State = ConnectionState.Closed Then OleDbCon1.Open()
        Dim cmdXL1 As OleDb.OleDbCommand
        cmdXL1 = New OleDb.OleDbCommand(strii, OleDbCon1)
        ' These three values fill the ? markers in text order, so the plan code must be added
        ' last.
        cmdXL1.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmdXL1.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmdXL1.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        cmdXL1.ExecuteNonQuery()
        OleDbCon1.Close()
        OleDbCon1.Dispose()
        OleDbCon1 = Nothing
        cmdXL1.Dispose()
        cmdXL1 = Nothing
    End Sub
#End Region


End Class
