' Projects one policy year by year for a presentation cash flow, with one routine per plan
' variant. Each routine looks up a single input row in inputtoPresentation by psrno1, psrno2 and
' csrno. It then walks policy years 1 up to that row's Policyterm, filling form-level fields such
' as age, calendar year, sum assured, bonus, premium, risk cover and tax saved.
' WriteLineInCashFlowEND takes no arguments, so it must find each year's values in those fields
' when it is called. The routines differ mainly in how the annualised premium is worked out and
' which premium modes they handle.
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Annualised premium is the modal premium times payments per year, with no loading. Modes Y,
    ''' S, H, Q and M pass the mode check, and any other first letter ends the projection with a
    ''' message.
    ''' </summary>
    Private Sub GSF_Term164(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim cmdstr As String
        cmdstr = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim cmd As OleDbCommand

        ' A new connection is built from m.strConnXLDB and opened for this call only, then closed
        ' when the year loop ends.
        Dim conPrsXLSDB As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If conPrsXLSDB.State = ConnectionState.Closed Then conPrsXLSDB.Open()
        cmd = New OleDbCommand(cmdstr, conPrsXLSDB)
        ' OleDb binds the ? markers by position, not by name, so these three Add calls must stay
        ' in the same order as PSRNO1, psrno2 and csrno in the query. A psrno passed as Nothing is
        ' sent as an empty string.
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@csrno", csrno)
        Dim SinglePrm As Double
        Dim ModeCtr As Integer
        Dim taxslabSaved As Double

        Dim rsPrsXLSDB As OleDbDataReader = cmd.ExecuteReader()

        ' Only the first matching row is used and the result of Read is not checked, so at least
        ' one row must match before any column is read below.
        rsPrsXLSDB.Read()

        ' PoltermCtr is the policy-year counter kept on the class. It starts at 0 and becomes 1 at
        ' the top of the first pass.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        While True

            ' Policyterm is read again from the row on every pass. A term of 0 writes no years and
            ' goes straight to closing the connection.
            If PoltermCtr < rsPrsXLSDB("Policyterm") Then
                PoltermCtr = PoltermCtr + 1
                xcsrno = rsPrsXLSDB("CSRNo")
                xpsrno1 = rsPrsXLSDB("psrno1")
                xpsrno2 = rsPrsXLSDB("psrno2")
                xSOcount = rsPrsXLSDB("SettlementOptionNumber")
                ' Only the first letter of the premium mode text is kept, and every mode test
                ' below compares against that single letter.
                XMode = Mid(rsPrsXLSDB("premiummode"), 1, 1)
                xAge = rsPrsXLSDB("EntryAge") + (PoltermCtr - 1)               '(Entry Age + PolicyTerm -1)
                ' Characters 7 to 10 of DOC are taken as the start year, which fits a dd/mm/yyyy
                ' text. A start year Y gives Y + 2 in policy year 3.
                xYear = Math.Round(Val(Mid(rsPrsXLSDB("DOC"), 7, 4)) + (PoltermCtr - 1))
                xSA = rsPrsXLSDB("BaseSumAssured")
                SinglePrm = rsPrsXLSDB("BaseSinglePremium")
                xsaMultiplier = 1
                xbonusRate = rsPrsXLSDB("ProjectedBonusRate")
                ' Bonus accrues simply, per 1000 of sum assured, for each year so far: rate 40,
                ' sum assured 500000 and year 3 give 40 × 500000 × 3 / 1000 = 60000.
                xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

                ' FindFABrate is called only from policy year 15 onward. Before that the rate is
                ' set straight to zero.
                If PoltermCtr >= 15 Then
                    FindFABrate(PoltermCtr, xSA)
                Else
                    xFABrate = 0
                End If
                FABrate = 0
                xFABrate = FABrate
                xFABamount = Math.Round(xSA * xFABrate / 1000)
                xlaRate = 0
                xlaAmount = 0
                xTRSA = 0
                xCIRsa = 0
                ModeCtr = 0
                ' Payments per year: Y and S count as 1, H as 2, Q as 4 and M as 12. Any other
                ' letter shows Mode Wrong and leaves the sub, so no later years are written.
                If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                    ModeCtr = 1

                ElseIf Mid(XMode, 1, 1) = "H" Then
                    ModeCtr = 2

                ElseIf Mid(XMode, 1, 1) = "Q" Then
                    ModeCtr = 4

                ElseIf Mid(XMode, 1, 1) = "M" Then
                    ModeCtr = 12

                Else : MsgBox("Mode Wrong") : Exit Sub

                End If

                xaccsa = 0

                ' Premium stops once the premium term has passed. With PremiumTerm 5, years 1 to 5
                ' carry a premium and year 6 onward shows zero.
                If (PoltermCtr - 1) >= rsPrsXLSDB("PremiumTerm") Then
                    xAnnualisedPremium = 0
                Else
                    ' A half-yearly premium of 6000 gives 12000 a year, and a single premium is
                    ' counted once.
                    If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = rsPrsXLSDB("BaseYlyPremium")
                        xAnnualisedPremium = xModalPremium
                    ElseIf Mid(XMode, 1, 1) = "S" Then
                        xModalPremium = rsPrsXLSDB("BaseSinglePremium")
                        xAnnualisedPremium = xModalPremium * 1
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xModalPremium = rsPrsXLSDB("BaseHlyPremium")
                        xAnnualisedPremium = xModalPremium * 2
                    End If

                End If

                xSV = 0
                xLoan = 0
                xSBMat = 0
                ' Natural and accident cover both equal the base sum assured in every year.
                xNaturalRiskCover = xSA
                xAccidentRiskCover = xNaturalRiskCover

                ' m.TaxSlabSaved is used as a percentage. It drops to zero for single-premium
                ' mode, for policy terms under 10 years, or when the sum assured is under 10 times
                ' the annualised premium. For example, sum assured 200000 against a premium of
                ' 25000 gives a ratio of 8, so there is no saving.
                taxslabSaved = m.TaxSlabSaved

                If Mid(XMode, 1, 1) = "S" Then
                    taxslabSaved = 0

                ElseIf rsPrsXLSDB("PolicyTerm") < 10 Then
                    taxslabSaved = 0

                ElseIf xSA / xAnnualisedPremium < 10 Then
                    taxslabSaved = 0

                End If

                Dim mtaxsaved As Double = 0
                ' Premium counted for tax is capped at 100000. A premium of 120000 at a 30 percent
                ' slab gives ZZtaxSaved 30000 and ZZAnnualisedPremiumPT 90000. A zero premium
                ' always gives zero tax saved.
                If xAnnualisedPremium > 100000 Then
                    mtaxsaved = 100000
                Else
                    mtaxsaved = xAnnualisedPremium
                End If

                ZZtaxSaved = Math.Round(mtaxsaved * taxslabSaved / 100)
                ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

                ' Plan code and terms are set every year so they are in place before the line is
                ' written.
                xPlanCode = rsPrsXLSDB("plancode")
                xPolterm = rsPrsXLSDB("PolicyTerm")
                xPrmTerm = rsPrsXLSDB("PremiumTerm")


                ' Writes one cash-flow line from the fields set above, so every assignment for the
                ' year must come before this call.
                WriteLineInCashFlowEND()


            Else

                ' Normal exit, reached after the last policy year has been written.
                conPrsXLSDB.Close()
                conPrsXLSDB.Dispose()
                conPrsXLSDB = Nothing
                cmd.Dispose()
                cmd = Nothing

                Exit Sub

            End If

        End While

    End Sub
    ''' <summary>
    ''' Follows the same yearly steps as GSF_Term164, but only Y and H modes get a premium branch.
    ''' The annualised premium carries a 14 percent loading, rounded to whole units.
    ''' </summary>
    Private Sub GSF_Term822(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim cmdstr As String
        cmdstr = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim cmd As OleDbCommand

        Dim conPrsXLSDB As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If conPrsXLSDB.State = ConnectionState.Closed Then conPrsXLSDB.Open()
        cmd = New OleDbCommand(cmdstr, conPrsXLSDB)
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@csrno", csrno)
        Dim SinglePrm As Double
        Dim ModeCtr As Integer
        Dim taxslabSaved As Double

        Dim rsPrsXLSDB As OleDbDataReader = cmd.ExecuteReader()

        rsPrsXLSDB.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        ' The term test sits in the While condition here, so the loop ends by itself and the
        ' clean-up below runs after the last year.
        While PoltermCtr < rsPrsXLSDB("Policyterm")

            PoltermCtr = PoltermCtr + 1
            xcsrno = rsPrsXLSDB("CSRNo")
            xpsrno1 = rsPrsXLSDB("psrno1")
            xpsrno2 = rsPrsXLSDB("psrno2")
            xSOcount = rsPrsXLSDB("SettlementOptionNumber")
            XMode = Mid(rsPrsXLSDB("premiummode"), 1, 1)
            xAge = rsPrsXLSDB("EntryAge") + (PoltermCtr - 1)               '(Entry Age + PolicyTerm -1)
            xYear = Math.Round(Val(Mid(rsPrsXLSDB("DOC"), 7, 4)) + (PoltermCtr - 1))
            xSA = rsPrsXLSDB("BaseSumAssured")
            SinglePrm = rsPrsXLSDB("BaseSinglePremium")
            xsaMultiplier = 1
            xbonusRate = rsPrsXLSDB("ProjectedBonusRate")
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            FABrate = 0
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * xFABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = 0
            xCIRsa = 0
            ModeCtr = 0
            ' Y gives 1 and H gives 2. Any other letter leaves ModeCtr at 0 and, unlike
            ' GSF_Term164, does not stop the projection.
            If Mid(XMode, 1, 1) = "Y" Then
                ModeCtr = 1

            ElseIf Mid(XMode, 1, 1) = "H" Then
                ModeCtr = 2
            End If

            xaccsa = 0

            If (PoltermCtr - 1) >= rsPrsXLSDB("PremiumTerm") Then
                xAnnualisedPremium = 0
            Else
                If Mid(XMode, 1, 1) = "Y" Then
                    xModalPremium = rsPrsXLSDB("BaseYlyPremium")
                    ' The loading is applied as a factor of 1.14 and rounded: yearly 10000 gives
                    ' 11400, and half-yearly 5000 gives 5000 × 2 × 1.14 = 11400.
                    xAnnualisedPremium = Math.Round(xModalPremium * (1 + 14 / 100))
                ElseIf Mid(XMode, 1, 1) = "H" Then
                    xModalPremium = rsPrsXLSDB("BaseHlyPremium")
                    xAnnualisedPremium = Math.Round(xModalPremium * 2 * (1 + 14 / 100))
                End If

            End If

            xSV = 0
            xLoan = 0
            xSBMat = 0
            xNaturalRiskCover = xSA
            xAccidentRiskCover = xNaturalRiskCover

            ' The same tax-slab rules and 100000 cap as GSF_Term164 apply, now to the loaded
            ' premium.
            taxslabSaved = m.TaxSlabSaved

            If Mid(XMode, 1, 1) = "S" Then
                taxslabSaved = 0

            ElseIf rsPrsXLSDB("PolicyTerm") < 10 Then
                taxslabSaved = 0

            ElseIf xSA / xAnnualisedPremium < 10 Then
                taxslabSaved = 0

            End If

            Dim mtaxsaved As Double = 0
            If xAnnualisedPremium > 100000 Then
                mtaxsaved = 100000
            Else
                mtaxsaved = xAnnualisedPremium
            End If

            ZZtaxSaved = Math.Round(mtaxsaved * taxslabSaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = rsPrsXLSDB("plancode")
            xPolterm = rsPrsXLSDB("PolicyTerm")
            xPrmTerm = rsPrsXLSDB("PremiumTerm")


            WriteLineInCashFlowEND()

        End While

        ' Reached once PoltermCtr equals Policyterm, including straight away when the term is 0.
        conPrsXLSDB.Close()
        conPrsXLSDB.Dispose()
        conPrsXLSDB = Nothing
        cmd.Dispose()
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Combines GSF_Term164's mode handling (Y, S, H, Q and M accepted, others stop with a message)
    ''' with GSF_Term822's 14 percent loaded premium, which here also covers single premium.
    ''' </summary>
    Private Sub GSF_Term823(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim cmdstr As String
        cmdstr = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim cmd As OleDbCommand

        Dim conPrsXLSDB As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If conPrsXLSDB.State = ConnectionState.Closed Then conPrsXLSDB.Open()
        cmd = New OleDbCommand(cmdstr, conPrsXLSDB)
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@csrno", csrno)
        Dim SinglePrm As Double
        Dim ModeCtr As Integer
        Dim taxslabSaved As Double

        Dim rsPrsXLSDB As OleDbDataReader = cmd.ExecuteReader()

        rsPrsXLSDB.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        While True

            If PoltermCtr < rsPrsXLSDB("Policyterm") Then
                PoltermCtr = PoltermCtr + 1
                xcsrno = rsPrsXLSDB("CSRNo")
                xpsrno1 = rsPrsXLSDB("psrno1")
                xpsrno2 = rsPrsXLSDB("psrno2")
                xSOcount = rsPrsXLSDB("SettlementOptionNumber")
                XMode = Mid(rsPrsXLSDB("premiummode"), 1, 1)
                xAge = rsPrsXLSDB("EntryAge") + (PoltermCtr - 1)               '(Entry Age + PolicyTerm -1)
                xYear = Math.Round(Val(Mid(rsPrsXLSDB("DOC"), 7, 4)) + (PoltermCtr - 1))
                xSA = rsPrsXLSDB("BaseSumAssured")
                SinglePrm = rsPrsXLSDB("BaseSinglePremium")
                xsaMultiplier = 1
                xbonusRate = rsPrsXLSDB("ProjectedBonusRate")
                xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

                If PoltermCtr >= 15 Then
                    FindFABrate(PoltermCtr, xSA)
                Else
                    xFABrate = 0
                End If
                FABrate = 0
                xFABrate = FABrate
                xFABamount = Math.Round(xSA * xFABrate / 1000)
                xlaRate = 0
                xlaAmount = 0
                xTRSA = 0
                xCIRsa = 0
                ModeCtr = 0
                If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                    ModeCtr = 1

                ElseIf Mid(XMode, 1, 1) = "H" Then
                    ModeCtr = 2

                ElseIf Mid(XMode, 1, 1) = "Q" Then
                    ModeCtr = 4

                ElseIf Mid(XMode, 1, 1) = "M" Then
                    ModeCtr = 12

                Else : MsgBox("Mode Wrong") : Exit Sub

                End If

                xaccsa = 0

                If (PoltermCtr - 1) >= rsPrsXLSDB("PremiumTerm") Then
                    xAnnualisedPremium = 0
                Else
                    If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = rsPrsXLSDB("BaseYlyPremium")
                        xAnnualisedPremium = Math.Round(xModalPremium * (1 + 14 / 100))
                    ElseIf Mid(XMode, 1, 1) = "S" Then
                        xModalPremium = rsPrsXLSDB("BaseSinglePremium")
                        ' The loading applies to a single premium too: 100000 gives 114000 in each
                        ' year within the premium term. Because S mode zeroes the tax slab below,
                        ' ZZAnnualisedPremiumPT keeps the full loaded amount.
                        xAnnualisedPremium = Math.Round(xModalPremium * 1 * (1 + 14 / 100))
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xModalPremium = rsPrsXLSDB("BaseHlyPremium")
                        xAnnualisedPremium = Math.Round(xModalPremium * 2 * (1 + 14 / 100))
                    End If

                End If

                xSV = 0
                xLoan = 0
                xSBMat = 0
                xNaturalRiskCover = xSA
                xAccidentRiskCover = xNaturalRiskCover

                taxslabSaved = m.TaxSlabSaved

                If Mid(XMode, 1, 1) = "S" Then
                    taxslabSaved = 0

                ElseIf rsPrsXLSDB("PolicyTerm") < 10 Then
                    taxslabSaved = 0

                ElseIf xSA / xAnnualisedPremium < 10 Then
                    taxslabSaved = 0

                End If

                Dim mtaxsaved As Double = 0
                If xAnnualisedPremium > 100000 Then
                    mtaxsaved = 100000
                Else
                    mtaxsaved = xAnnualisedPremium
                End If

                ZZtaxSaved = Math.Round(mtaxsaved * taxslabSaved / 100)
                ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

                xPlanCode = rsPrsXLSDB("plancode")
                xPolterm = rsPrsXLSDB("PolicyTerm")
                xPrmTerm = rsPrsXLSDB("PremiumTerm")


                WriteLineInCashFlowEND()


            Else

                ' Normal exit after the final policy year. The Mode Wrong branch above leaves the
                ' sub without reaching this point.
                conPrsXLSDB.Close()
                conPrsXLSDB.Dispose()
                conPrsXLSDB = Nothing
                cmd.Dispose()
                cmd = Nothing

                Exit Sub

            End If

        End While

    End Sub
End Class
