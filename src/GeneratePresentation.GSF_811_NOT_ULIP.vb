' Reads one policy row from inputtoPresentation and projects its fund year by year over the policy
' term. Each year it annualises the premium, takes allocation, mortality and admin charges, grows
' the rest at the projected rate and takes a fund management charge. It then calls
' WriteLineInCashFlowENDNONULIP802, which reads these class-level fields. Each year's closing fund
' becomes the next year's opening fund through xFVBOY. After the last year, one more CashFlowSheet
' row is inserted with the final fund as the maturity amount.
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_811_NOT_ULIP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim xAPFM As Double
        Dim xcul As Integer
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim dr As OleDbDataReader
        Dim strSelThisPol As String
        ' psrno1 and psrno2 are bound as positional parameters, while csrno is joined into the SQL
        ' text.
        strSelThisPol = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno
        conn = New OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        cmd = New OleDbCommand(strSelThisPol, conn)
        cmd.Parameters.AddWithValue("?", psrno1 & "")
        cmd.Parameters.AddWithValue("?", psrno2 & "")
        dr = cmd.ExecuteReader
        ' Only the first matching row is read, and every later dr(...) lookup uses it.
        dr.Read()
        ' These are reset so that each call starts from an empty fund, which makes year 1's fund
        ' the premium alone.
        PoltermCtr = 0
        xbonusRate = 0.0#
        xFABrate = 0.0#
        FABrate = 0.0#
        xFVBOY = 0.0#
        xAPFM = 0.0#
        xPlanCode = dr("plancode")
        xPolterm = dr("PolicyTerm")
        xPrmTerm = dr("PremiumTerm")
        xSOcount = dr("SettlementOptionNumber")
        ' The loop runs once for each policy year. One more pass then takes the Else branch, which
        ' writes the maturity row and leaves.
        While True 'extension of the loop after the while condn
            If PoltermCtr < dr("Policyterm") Then
                PoltermCtr = PoltermCtr + 1
                XMode = Mid(XMode, 1, 1)
                xAge = dr("entryAge") + (PoltermCtr - 1)
                ' The year comes from characters 7–10 of DOC. For example, "15/04/2020" in year 3
                ' gives 2022.
                xYear = Val(Mid(dr("DOC"), 7, 4)) + (PoltermCtr - 1)
                xSA = dr("BaseSumAssured")
                xFundGrowthRate = dr("ProjectedLA")

                ' The premium is annualised by mode: H is doubled, Q is multiplied by 4, and M
                ' uses the monthly ECS premium times 12. Any other code shows a message and keeps
                ' the previous xAnnualisedPremium.
                If Mid(dr("PremiumMode"), 1, 1) = "Y" Then
                    xAnnualisedPremium = dr("BaseYlyPremium")
                ElseIf Mid(dr("Premiummode"), 1, 1) = "H" Then
                    xAnnualisedPremium = dr("BaseHlyPremium") * 2
                ElseIf Mid(dr("Premiummode"), 1, 1) = "Q" Then
                    xAnnualisedPremium = dr("BaseQlyPremium") * 4
                ElseIf Mid(dr("Premiummode"), 1, 1) <> "M" Then
                    MsgBox("Mode wrong in InputtoPresentation")
                Else
                    xAnnualisedPremium = dr("BaseMlyECSPremium") * 12

                End If

                xTRSA = 0.0#
                ' The allocation rate is 7.5% in year 1, 5% in years 2 to 5, and 3% from year 6.
                ' For example, a premium of 50000 is charged 3750 in year 1.
                If PoltermCtr = 1 Then
                    xAllocationCharge = xAnnualisedPremium * 7.5 / 100
                    xAllocationChargeRate = 7.5
                ElseIf PoltermCtr = 2 Then
                    xAllocationCharge = xAnnualisedPremium * 5 / 100
                    xAllocationChargeRate = 5
                ElseIf PoltermCtr = 3 Then
                    xAllocationCharge = xAnnualisedPremium * 5 / 100
                    xAllocationChargeRate = 5
                ElseIf PoltermCtr = 4 Then
                    xAllocationCharge = xAnnualisedPremium * 5 / 100
                    xAllocationChargeRate = 5
                ElseIf PoltermCtr <> 5 Then
                    xAllocationCharge = xAnnualisedPremium * 3 / 100
                    xAllocationChargeRate = 3
                Else
                    xAllocationCharge = xAnnualisedPremium * 5 / 100
                    xAllocationChargeRate = 5
                End If
                xAllocationCharge = Math.Round(xAllocationCharge + 0.0#)

                calmortcharge811(xAge)
                xmortalityRate = MR811
                ' This is the premium still to come: (term − year) × annual premium. For example,
                ' a 10-year term in year 3 at 50000 gives 350000.
                xAPFM = (Val(dr("Policyterm") - PoltermCtr)) * xAnnualisedPremium

                ' The sum at risk is the sum assured minus the opening fund plus future premiums,
                ' floored at zero. The charge is then taken per 1000 at the rate that
                ' calmortcharge811 leaves in MR811.
                xMortalitySA = xSA - xFVBOY + xAPFM
                If xMortalitySA < 0.0# Then
                    xMortalitySA = 0.0#
                End If
                xMortalityCharge = xMortalitySA * xmortalityRate / 1000
                If xMortalityCharge < 0.0# Then
                    xMortalityCharge = 0.0#
                End If
                '''''''''''''''gst
                xMortalityCharge = Math.Round(xMortalityCharge * 1.14)
                ' Years 1 to 6 use fixed amounts. After that, 417.36 compounds at 3% for each year
                ' past 6, so year 8 gives 417.36 × 1.03² ≈ 442.78.
                If PoltermCtr = 1 Then
                    xPolAdminCh = 600#
                ElseIf PoltermCtr = 2 Then
                    xPolAdminCh = 494.4#
                ElseIf PoltermCtr = 3 Then
                    xPolAdminCh = 509.28#
                ElseIf PoltermCtr = 4 Then
                    xPolAdminCh = 524.52#
                ElseIf PoltermCtr = 5 Then
                    xPolAdminCh = 540.24#
                ElseIf PoltermCtr = 6 Then
                    xPolAdminCh = 417.36#
                ElseIf PoltermCtr > 6 Then
                    xcul = PoltermCtr - 6
                    xPolAdminCh = Math.Round(417.36 * 1.03 ^ xcul, 2)
                End If
                '''''''''''''''gst
                xPolAdminCh = Math.Round(xPolAdminCh * 1.14)

                ''''''''''no increase or decrese in risk cov no topup so no TRSA
                xChargesExceptFMC = xAllocationCharge + xMortalityCharge + xPolAdminCh
                xFundValueBeforeCharge = xAnnualisedPremium + xFVBOY
                ' The investible fund is premium plus opening fund minus charges. Growth then
                ' applies ProjectedLA as a percent, so 100000 at 8 becomes 108000.
                xInvestibleFund = xAnnualisedPremium + xFVBOY - xChargesExceptFMC

                xFundAfterGrowth = Math.Round(xInvestibleFund * (1 + xFundGrowthRate / 100))
                xFundType = dr("UlipFundType")
                ' D gives a 0.5% fund charge and M gives 0.6%. Any other type shows a message and
                ' leaves the sub, so no later years or maturity row are written.
                If UCase(Mid(xFundType, 1, 1)) = "D" Then
                    xfmcrate = 0.5
                ElseIf UCase(Mid(xFundType, 1, 1)) <> "M" Then
                    MsgBox("Fund Type Wrong", MsgBoxStyle.Information, m.strCompany)
                    Exit Sub
                Else
                    xfmcrate = 0.6
                End If

                ' The fund management charge is taken on the grown fund, and the end-of-year fund
                ' is what remains after it.
                xFMC = xFundAfterGrowth * xfmcrate / 100
                xFMC = Math.Round(xFMC * 1.14)
                xFVEOY = Math.Round(xFundAfterGrowth - xFMC)
                xNaturalRiskCover = Math.Round(xSA)
                xAccidentRiskCover = xNaturalRiskCover + xaccsa

                Dim taxs As Double
                taxs = m.TaxSlabSaved
                ' The tax slab applies only when the mode is not S, the term is at least 10, and
                ' the sum assured is at least 10 times the annual premium.
                If Mid(XMode, 1, 1) = "S" Then
                    taxs = 0
                Else
                    If dr("PolicyTerm") < 10 Then
                        taxs = 0.0
                    ElseIf xSA / xAnnualisedPremium < 10 Then
                        taxs = 0.0
                    End If
                End If
                Dim pre As Double

                pre = 0.0
                ' The premium that counts for tax saving is capped at 100000. For example, 120000
                ' at a 30 slab saves 30000.
                If xAnnualisedPremium <= 100000 Then
                    pre = xAnnualisedPremium
                Else
                    pre = 100000
                End If
                ZZtaxSaved = Math.Round(pre * taxs / 100)

                ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved


                ' The writer reads the fields set above. The two assignments below must come after
                ' it, because they carry this year's closing fund into next year.
                WriteLineInCashFlowENDNONULIP802()

                xSV = xFVEOY
                xFVBOY = xFVEOY
            Else 'after reaching end of term
                ' The reader's connection is released before a second connection is opened for the
                ' insert.
                conn.Close()
                conn.Dispose()
                conn = Nothing
                cmd.Dispose()
                cmd = Nothing
                ' The maturity row is placed one year after the last projected year.
                xAge = xAge + 1
                xYear = xYear + 1
                xSBMat = Math.Round(xFVEOY)
                Dim strInsertIcike As String
                strInsertIcike = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
                strInsertIcike = strInsertIcike & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("
                ' The four ? placeholders take xpsrno1, xpsrno2, XMode and xPlanCode. OleDb binds
                ' them by position, so the AddWithValue calls must stay in this order.
                strInsertIcike = strInsertIcike & "?,?," & xcsrno & "," & xAge & "," & xYear & "," & xSA & "," & xsaMultiplier & "," & xbonusRate & ","
                strInsertIcike = strInsertIcike & xBonusAmount & "," & xFABrate & "," & xFABamount & ",0,0," & xaccsa & "," & xTRSA & "," & xCIRsa & ",?," & xModalPremium & "," & xAnnualisedPremium & "," & ZZtaxSaved & "," & ZZAnnualisedPremiumPT & "," & xSV & "," & xLoan & "," & xSBMat & "," & xNaturalRiskCover & "," & xAccidentRiskCover & "," & xPolterm & "," & xPrmTerm & ",?)"
                Dim conn2 As OleDbConnection
                Dim cmd2 As OleDbCommand
                conn2 = New OleDbConnection(m.strConnXLDB)
                If conn2.State = ConnectionState.Closed Then
                    conn2.Open()
                End If

                cmd2 = New OleDbCommand(strInsertIcike, conn2)
                cmd2.Parameters.AddWithValue("?", xpsrno1 & "")
                cmd2.Parameters.AddWithValue("?", xpsrno2 & "")
                cmd2.Parameters.AddWithValue("?", XMode & "")
                cmd2.Parameters.AddWithValue("?", xPlanCode & "")
                ' Exactly one row is written here, and then the loop ends.
                cmd2.ExecuteNonQuery()
                conn2.Close()
                conn2.Dispose()
                conn2 = Nothing
                cmd2.Dispose()
                cmd2 = Nothing
                Exit While
            End If
        End While
    End Sub

End Class
