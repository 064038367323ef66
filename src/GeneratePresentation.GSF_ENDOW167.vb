' Builds a year-by-year cash-flow projection for one endowment illustration from the single
' inputtoPresentation row matched by the three serial numbers. Each pass of the loop sets the
' form's shared x-prefixed fields for one policy year: age, calendar year, bonus, FAB, premiums,
' surrender value, loan, risk covers and tax saving. It then calls WriteLineInCashFlowEND, which
' consumes those fields. FindFABrate and FindSVFactorEND must run before FABrate and svfactor are
' read. After the last year, the connection is closed and CommonMatRoutine runs.
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form



    Private Sub GSF_ENDOW167(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim cmd As OleDbCommand
        Dim ConnXLDB As OleDbConnection
        Dim XLreader As OleDbDataReader
        Dim xQuery As String
        ' The three positional ? markers bind in the order the parameters are added below, not by
        ' their names.
        xQuery = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"

        ConnXLDB = New OleDbConnection(m.strConnXLDB)
        If ConnXLDB.State = ConnectionState.Closed Then ConnXLDB.Open()

        cmd = New OleDbCommand(xQuery, ConnXLDB)
        cmd.Parameters.AddWithValue("@psrno1", psrno1)
        cmd.Parameters.AddWithValue("@psrno2", psrno2)
        cmd.Parameters.AddWithValue("@csrno", csrno)
        XLreader = cmd.ExecuteReader
        ' Only the first matching row is read, and every policy year is projected from it.
        XLreader.Read()
        ' FABrate is reset here, so the FAB amount stays 0 until FindFABrate first changes it.
        PoltermCtr = 0

        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        ' PoltermCtr is the 1-based policy year and runs from 1 up to Policyterm inclusive.
        Do While PoltermCtr < XLreader("Policyterm")

            PoltermCtr = PoltermCtr + 1
            xcsrno = XLreader("CSRNo")
            xpsrno1 = XLreader("psrno1")
            xpsrno2 = XLreader("psrno2")
            xSOcount = XLreader("SettlementOptionNumber")
            xAge = XLreader("EntryAge") + (PoltermCtr - 1)

            ' Characters 7–10 of DOC are taken as the start year, which is then offset by the
            ' policy year.
            xYear = Val(Mid(XLreader("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = XLreader("BaseSumAssured")
            xsaMultiplier = 1
            xbonusRate = XLreader("ProjectedBonusRate")
            ' This provisional amount is replaced by whichever branch below matches.
            xBonusAmount = Math.Round(xbonusRate * xSA * (PoltermCtr) / 1000)

            If PoltermCtr = 1 Then
                xbonusRate = 0
                xBonusAmount = 0


            ElseIf PoltermCtr < 6 And PoltermCtr > 1 Then
                xbonusRate = 50
                xBonusAmount = Math.Round((50 * xSA * (PoltermCtr - 1)) / 1000)

            ElseIf PoltermCtr = 6 Then
                xbonusRate = XLreader("ProjectedBonusRate")
                xBonusAmount = Math.Round((50 * xSA * 5) / 1000 + (xbonusRate * xSA) / 1000)

            ElseIf PoltermCtr > 5 Then
                xbonusRate = XLreader("ProjectedBonusRate")
                xBonusAmount = Math.Round((50 * xSA * 5) / 1000 + (xbonusRate * xSA * (PoltermCtr - 5)) / 1000)

            End If

            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)

            Else
                xFABrate = 0

            End If

            ' The amount below uses FABrate, so the value left by the last FindFABrate call
            ' carries into later years.
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = 0
            xlaAmount = 0

            xTRSA = XLreader("TermSumAssured")
            xCIRsa = XLreader("CIRSumAssured")

            'prepare for Acc. cover

            XMode = XLreader("PremiumMode")
            Dim factor As Integer = 0
            ' The installments per year come from the mode's first letter; any other letter leaves
            ' factor at 0.
            If Mid$(XMode, 1, 1) = "Y" Then
                factor = 1
            ElseIf Mid$(XMode, 1, 1) = "H" Then
                factor = 2
            ElseIf Mid$(XMode, 1, 1) = "Q" Then
                factor = 4
            ElseIf Mid$(XMode, 1, 1) = "M" Then
                factor = 12
            End If

            ' accom is taken from xaccsa before this year's value is loaded, so it reflects the
            ' previous year's accident cover.
            Dim accom As Double = xaccsa / 1000 / factor

            If xAge <= 70 Then
                xaccsa = XLreader("AccSumAssured")
            Else
                xaccsa = 0
            End If

            If PoltermCtr > XLreader("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0

            Else
                If xAge > 70 Then
                    ' Past age 70, the previous year's modal premium is reduced by the
                    ' accident-cover loading rather than read afresh.
                    xModalPremium = xModalPremium - accom
                    xAnnualisedPremium = Math.Round(xModalPremium * factor)
                Else

                    If Mid$(XMode, 1, 1) = "Y" Then
                        xModalPremium = XLreader("BaseYlyPremium")
                        xAnnualisedPremium = xModalPremium

                    ElseIf Mid$(XMode, 1, 1) = "H" Then
                        xModalPremium = XLreader("BaseHlyPremium")
                        xAnnualisedPremium = xModalPremium * 2

                    ElseIf Mid$(XMode, 1, 1) = "Q" Then
                        xModalPremium = XLreader("BaseQlyPremium")

                        xAnnualisedPremium = xModalPremium * 4

                    ElseIf Mid$(XMode, 1, 3) = "Mon" Then
                        xModalPremium = XLreader("BaseMlyORDPremium")
                        xAnnualisedPremium = xModalPremium * 12

                    ElseIf Mid$(XMode, 1, 5) = "M-ECS" Then
                        xModalPremium = XLreader("BaseMlyECSPremium")
                        xAnnualisedPremium = xModalPremium * 12
                    End If
                End If
            End If
            Dim SInstallment As Double = 0
            If PoltermCtr = 1 Then
                xSV = 0
                xLoan = 0
            ElseIf PoltermCtr = 2 Then
                ' In early years the installment is the paid-up share of SA. For example, year 3
                ' with PremiumTerm 10 gives 2/10 of SA.
                SInstallment = ((PoltermCtr - 1) / XLreader("PremiumTerm")) * xSA
            ElseIf PoltermCtr = 3 Then
                SInstallment = ((PoltermCtr - 1) / XLreader("PremiumTerm")) * xSA
            ElseIf PoltermCtr = 4 Then
                ' Once the premium term is already complete, full SA plus accrued bonus is used
                ' instead of the paid-up share.
                If Not (XLreader("Premiumterm") = 3) Then
                    SInstallment = ((PoltermCtr - 1) / XLreader("PremiumTerm")) * xSA
                    ' Example: SA 100000, PremiumTerm 10, year 4, rate 50 gives 30000 + 15000 =
                    ' 45000.
                    SInstallment = SInstallment + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                Else
                    SInstallment = xSA + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                End If
            ElseIf PoltermCtr = 5 Then
                If Not (XLreader("Premiumterm") = 4 Or XLreader("PremiumTerm") = 3) Then
                    SInstallment = ((PoltermCtr - 1) / XLreader("PremiumTerm")) * xSA
                    SInstallment = SInstallment + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                Else
                    SInstallment = xSA + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                End If
            ElseIf PoltermCtr = 6 Then
                If Not ((XLreader("Premiumterm") = 5) Or (XLreader("Premiumterm") = 4) Or (XLreader("Premiumterm") = 3)) Then
                    SInstallment = ((PoltermCtr - 1) / XLreader("PremiumTerm")) * xSA
                    SInstallment = SInstallment + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                Else
                    SInstallment = xSA + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                End If
            ElseIf PoltermCtr > 6 Then
                SInstallment = xSA + xbonusRate * xSA * (PoltermCtr - 1) / 1000
            End If

            If PoltermCtr <= 1 Then
                xSV = 0

            Else
                ' The surrender factor is looked up for completed years, which is one less than
                ' the current year.
                FindSVFactorEND(PoltermCtr - 1, XLreader("PolicyTerm"))
            End If

            xSV = Math.Round(SInstallment * svfactor / 100)
            xLoan = xSV * 0.9
            ' The loan is 90% of SV rounded down to a multiple of 250. For example, SV 12345 gives
            ' about 11110, which becomes 11000.
            xLoan = xLoan - (xLoan Mod 250)
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover


            Dim taxRate As Double = m.TaxSlabSaved

            ' The tax saving is zeroed for modes starting with S, premium terms under 10, or SA
            ' under ten times the annualised premium.
            If Mid$(XMode, 1, 1) = "S" Then
                taxRate = 0

            ElseIf XLreader("PremiumTerm") < 10 Then
                taxRate = 0

            ElseIf xSA / xAnnualisedPremium < 10 Then
                taxRate = 0


            End If
            Dim taxCalamount As Double = 0

            ' The premium eligible for the tax saving is capped at 100000. For example, 120000 at
            ' a 30% slab saves 30000 and leaves 90000 net.
            If xAnnualisedPremium <= 100000 Then
                taxCalamount = xAnnualisedPremium

            Else
                taxCalamount = 100000
            End If

            ZZtaxSaved = Math.Round((taxCalamount * taxRate) / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = XLreader("plancode")
            xPolterm = XLreader("PolicyTerm")
            xPrmTerm = XLreader("PremiumTerm")

            ' WriteLineInCashFlowEND reads the fields set above, so every field must be assigned
            ' before this call.
            WriteLineInCashFlowEND()
        Loop
        ConnXLDB.Close()
        ConnXLDB.Dispose()
        ConnXLDB = Nothing

        cmd.Dispose()
        cmd = Nothing
        ' CommonMatRoutine runs only after every policy year has been written.
        CommonMatRoutine()


    End Sub



End Class
