' Builds a year-by-year cash-flow projection for two endowment plans from one row of the
' inputtoPresentation table. GSF_ENDOW48_S and GSF_ENDOW89 each read the row matching psrno1,
' psrno2 and csrno. Each loops once per policy year and fills form-level fields: age, year, bonus,
' FAB, covers, premiums, surrender value, loan and tax saved. After setting them, each iteration
' calls WriteLineInCashFlowEND. When the loop ends, the connection and command are released and
' CommonMatRoutine runs, so it sees the fields as left by the final year.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_ENDOW48_S(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strsql As String
        ' OleDb binds the ? placeholders by position, not by name, so the three AddWithValue calls
        ' below must stay in this order.
        strsql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim connselpresent As OleDbConnection

        connselpresent = New OleDbConnection(m.strConnXLDB)
        If connselpresent.State = ConnectionState.Closed Then
            connselpresent.Open()
        End If

        Dim commnd As OleDbCommand
        commnd = New OleDbCommand(strsql, connselpresent)
        commnd.Parameters.AddWithValue("@psrno1", psrno1)
        commnd.Parameters.AddWithValue("@psrno2", psrno2)
        commnd.Parameters.AddWithValue("@csrno", csrno)

        Dim sdr1 As OleDbDataReader
        sdr1 = commnd.ExecuteReader()
        ' Only the first matching row is used, and every column is re-read from it on each pass.
        ' The result of Read is not checked, so with no matching row the first column access
        ' inside the loop raises an error.
        sdr1.Read()
        ' These counters and rates are form-level state, so they are reset here. Otherwise values
        ' left by an earlier presentation would leak into year 1.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        Dim ichk As Double
        ' PoltermCtr is incremented at the top of the body, so it runs 1 through Policyterm and
        ' one cash-flow line is written per policy year.
        While PoltermCtr < sdr1("Policyterm")
            IfFABincluded = sdr1("FABincludedBIT")

            PoltermCtr += 1
            xcsrno = sdr1("CSRNo")

            xpsrno1 = sdr1("psrno1")
            xpsrno2 = sdr1("psrno2")
            xSOcount = sdr1("SettlementOptionNumber")

            ' Age and calendar year both advance by one per policy year. Characters 7 to 10 of DOC
            ' are read as a number, and year n adds n-1 to it.
            xAge = sdr1("EntryAge") + (PoltermCtr - 1)

            xYear = Val(Mid(sdr1("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = sdr1("BaseSumAssured")
            xsaMultiplier = 1

            xbonusRate = sdr1("ProjectedBonusRate")
            ' The bonus accrues linearly with the year count. For example, rate 40 on a sum
            ' assured of 100000 in year 5 gives 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            If PoltermCtr >= 15 Then
                ' FindFABrate is only consulted from year 15. Because FABrate was zeroed before
                ' the loop, xFABamount stays 0 until then.
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = FABrate
            ' FABrate is per thousand of sum assured, like the bonus rate.
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = 0
            xlaAmount = 0

            xTRSA = sdr1("TermSumAssured")
            xCIRsa = sdr1("CIRSumAssured")

            XMode = sdr1("PremiumMode")
            Dim xModeCtr As Integer
            xModeCtr = 0
            xModeCtr = 1
            xaccsa = 0
            ' In this plan the premium is the single premium and is shown in every year up to
            ' PremiumTerm. After that both premium figures are zero.
            If PoltermCtr <= sdr1("PremiumTerm") Then
                xAnnualisedPremium = sdr1("BaseSinglePremium")
            Else
                xModalPremium = 0
                xAnnualisedPremium = 0
            End If

            If sdr1("Policyterm") > 4 Then

                If PoltermCtr > 1 Then
                    ' The surrender value is 90% of the single premium plus the accrued bonus
                    ' scaled by the factor for completed years. For example, a premium of 50000
                    ' gives 45000 before the bonus part is added.
                    xSV = sdr1("BaseSinglePremium") * 0.9
                    FindSVFactorEND(PoltermCtr - 1, sdr1("PolicyTerm"))

                    ichk = xBonusAmount * svfactor / 100
                    xSV = xSV + ichk
                    xSV = Math.Round(xSV)

                    xLoan = xSV * 0.9
                    ' Rounds the loan down to a multiple of 250. For example, an xSV of 12345
                    ' gives 11110.5, less 110.5, which is 11000.
                    xLoan = xLoan - (xLoan Mod 250)
                End If

            End If

            ' The death cover sums the multiplied sum assured, the term rider sum assured, the
            ' accrued bonus and the FAB amount. With no accident benefit set here, the accident
            ' cover equals it.
            xNaturalRiskCover = ((xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount)
            xAccidentRiskCover = (xaccsa + xNaturalRiskCover)


            Dim TaxSlabSaved As Double

            TaxSlabSaved = m.TaxSlabSaved

            ' Tax saving is zeroed for single-premium mode (S), for terms under 10 years, and when
            ' the sum assured is under ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlabSaved = 0
            Else
                If sdr1("PolicyTerm") < 10 Then
                    TaxSlabSaved = 0
                Else
                    If xSA / xAnnualisedPremium < 10 Then
                        TaxSlabSaved = 0

                    End If
                End If

            End If
            Dim icheck As Double
            icheck = 0

            ' The premium that earns tax relief is capped at 100000. For example, 150000 at a slab
            ' of 20 saves 20000, giving a post-tax premium of 130000.
            If xAnnualisedPremium <= 100000 Then
                icheck = xAnnualisedPremium


            Else
                icheck = 100000


            End If

            ZZtaxSaved = Math.Round(icheck * TaxSlabSaved / 100)

            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved


            ' WriteLineInCashFlowEND is called after every field for this year has been set, so
            ' the order of the assignments above matters only in that they all precede it.
            WriteLineInCashFlowEND()

        End While
        connselpresent.Close()
        connselpresent.Dispose()
        connselpresent = Nothing

        commnd.Dispose()
        commnd = Nothing

        ' Runs once, after the last policy year and after the database objects are released.
        CommonMatRoutine()
    End Sub

    Private Sub GSF_ENDOW89(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strsql As String
        strsql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim connselpresent As OleDbConnection

        connselpresent = New OleDbConnection(m.strConnXLDB)
        If connselpresent.State = ConnectionState.Closed Then
            connselpresent.Open()
        End If

        Dim commnd As OleDbCommand
        commnd = New OleDbCommand(strsql, connselpresent)
        commnd.Parameters.AddWithValue("@psrno1", psrno1)
        commnd.Parameters.AddWithValue("@psrno2", psrno2)
        commnd.Parameters.AddWithValue("@csrno", csrno)

        Dim sdr1 As OleDbDataReader
        sdr1 = commnd.ExecuteReader()
        sdr1.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        Dim ichk As Double
        While PoltermCtr < sdr1("Policyterm")
            IfFABincluded = sdr1("FABincludedBIT")

            PoltermCtr += 1
            xcsrno = sdr1("CSRNo")

            xpsrno1 = sdr1("psrno1")
            xpsrno2 = sdr1("psrno2")
            xSOcount = sdr1("SettlementOptionNumber")

            xAge = sdr1("EntryAge") + (PoltermCtr - 1)

            xYear = Val(Mid(sdr1("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = sdr1("BaseSumAssured")
            ' Unlike the single-premium routine, this one records plan code, policy term and
            ' premium term, and doubles the sum assured in both covers.
            xPlanCode = "089"
            xPolterm = sdr1("PolicyTerm")
            xPrmTerm = sdr1("policyterm")
            xsaMultiplier = 2

            xbonusRate = sdr1("ProjectedBonusRate")
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            ' The FABincludedBIT flag "N" suppresses the FAB rate found above for every year.
            If IfFABincluded = "N" Then

                FABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = 0
            xlaAmount = 0

            xTRSA = sdr1("TermSumAssured")
            xCIRsa = sdr1("CIRSumAssured")

            XMode = sdr1("PremiumMode")
            xNaturalRiskCover = Math.Round(xSA + xSA + xBonusAmount + xFABamount + xTRSA)
            Dim xModeCtr As Integer
            xModeCtr = 0
            ' xModeCtr is the number of instalments per year taken from the first letter of the
            ' mode: Y or S gives 1, H gives 2, Q gives 4, M gives 12. Any other letter leaves it
            ' 0.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                xModeCtr = 1
            Else
                If Mid(XMode, 1, 1) = "H" Then
                    xModeCtr = 2
                Else
                    If Mid(XMode, 1, 1) = "Q" Then
                        xModeCtr = 4
                    Else
                        If Mid(XMode, 1, 1) = "M" Then
                            xModeCtr = 12
                        End If
                    End If
                End If
            End If
            Dim wopPremMly As Double
            wopPremMly = ((xaccsa * 2) / 1000) / xModeCtr
            ' The accident sum assured applies only up to age 70 and is added twice to the
            ' accident cover.
            If xAge <= 70 Then
                xaccsa = sdr1("AccSumAssured")
            Else
                xaccsa = 0
            End If
            xAccidentRiskCover = (xNaturalRiskCover + xaccsa + xaccsa)
            If PoltermCtr > sdr1("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                ' Past age 70, the modal premium carried over from the prior year is reduced by
                ' wopPremMly, and the annual figure is rebuilt from it.
                If xAge > 70 Then

                    xModalPremium = xModalPremium - wopPremMly
                    xAnnualisedPremium = Math.Round(xModalPremium * xModeCtr)
                Else
                    If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = sdr1("BaseYlyPremium") + sdr1("AccYlyPremium") + sdr1("TRYlyPremium") + sdr1("CIRYlyPremium") + sdr1("CHLDPWBYlyPremium")


                        xAnnualisedPremium = xModalPremium

                    Else
                        If Mid(XMode, 1, 1) = "H" Then

                            xModalPremium = sdr1("BaseHlyPremium") + sdr1("AccHlyPremium") + sdr1("TRHlyPremium") + sdr1("CIRHlyPremium") + sdr1("CHLDPWBHlyPremium")

                            xAnnualisedPremium = xModalPremium * 2
                        Else
                            If Mid(XMode, 1, 1) = "Q" Then
                                xModalPremium = sdr1("BaseQlyPremium") + sdr1("AccQlyPremium") + sdr1("TRQlyPremium") + sdr1("CIRQlyPremium") + sdr1("CHLDPWBQlyPremium")
                                xAnnualisedPremium = xModalPremium * 4
                            Else
                                ' Monthly modes are told apart by longer prefixes: "Mon" reads the
                                ' ordinary monthly columns and "M-ECS" reads the ECS columns. Both
                                ' are annualised times 12.
                                If Mid(XMode, 1, 3) = "Mon" Then
                                    xModalPremium = sdr1("BaseMlyORDPremium") + sdr1("AccMlyORDPremium") + sdr1("TRMlyORDPremium") + sdr1("CIRMlyORDPremium") + sdr1("CHLDPWBMlyORDPremium")
                                    xAnnualisedPremium = xModalPremium * 12
                                Else
                                    If Mid(XMode, 1, 5) = "M-ECS" Then

                                        xModalPremium = sdr1("BaseMlyECSPremium") + sdr1("AccMlyECSPremium") + sdr1("TRMlyECSPremium") + sdr1("CIRMlyECSPremium") + sdr1("CHLDPWBMlyECSPremium")
                                        xAnnualisedPremium = xModalPremium * 12
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End If

            ichk = 0

            If sdr1("Policyterm") > 9 Then

                ' For terms of 10 years or more, no surrender value applies in years 1 to 3.
                If Not (PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 3) Then

                    ' The surrender base is the proportion of sum assured for completed years plus
                    ' the accrued bonus. For example, with a term of 20, year 6, SA 100000 and
                    ' rate 40: 5/20*100000 = 25000, plus 20000, gives 45000, and then the factor
                    ' for (5,20) is applied.
                    ichk = (((PoltermCtr - 1) / sdr1("PolicyTerm")) * xSA)
                    ichk = ichk + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)

                    xSBMat = ichk
                    FindSVFactorEND(PoltermCtr - 1, sdr1("PolicyTerm"))
                    xSV = Math.Round(ichk * svfactor / 100)


                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                Else
                    xSV = 0
                    xLoan = 0


                End If
            Else
                ' Shorter terms split on the Polterm column. A 5-year policy has zero value only
                ' in year 1. Terms of 6 to 9 years have zero value in years 1 and 2.
                If Not sdr1("Polterm") = 5 Then
                    If (sdr1("Policyterm") > 5 And sdr1("policyterm") < 10) Then
                        If PoltermCtr = 1 Or PoltermCtr = 2 Then
                            xSV = 0
                            xLoan = 0


                        Else
                            If PoltermCtr <= 2 Then
                                ichk = (((PoltermCtr - 1) / sdr1("PolicyTerm")) * xSA)

                                xSBMat = ichk
                                FindSVFactorEND(PoltermCtr, sdr1("PolicyTerm"))

                                xSV = Math.Round(ichk * svfactor / 100)

                                xLoan = xSV * 0.9
                                xLoan = xLoan - (xLoan Mod 250)
                            Else
                                ichk = (((PoltermCtr - 1) / sdr1("PolicyTerm")) * xSA)
                                ichk = ichk + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)

                                xSBMat = ichk
                                FindSVFactorEND(PoltermCtr - 1, sdr1("PolicyTerm"))


                                xSV = Math.Round(ichk * svfactor / 100)


                                xLoan = xSV * 0.9
                                xLoan = xLoan - (xLoan Mod 250)
                            End If

                        End If
                    End If
                Else
                    If PoltermCtr = 1 Then
                        xSV = 0
                        xLoan = 0

                    Else
                        ' In years 2 and 3 of a 5-year policy the base excludes bonus. From year
                        ' 4, the accrued bonus is added as for longer terms.
                        If PoltermCtr <= 3 Then
                            ichk = (((PoltermCtr - 1) / sdr1("PolicyTerm")) * xSA)

                            FindSVFactorEND(PoltermCtr - 1, sdr1("PolicyTerm"))
                            xSV = Math.Round(ichk * svfactor / 100)
                            xLoan = xSV * 0.9
                            xLoan = xLoan - (xLoan Mod 250)
                        Else
                            ichk = (((PoltermCtr - 1) / sdr1("PolicyTerm")) * xSA)
                            ichk = ichk + (xbonusRate * xSA * (PoltermCtr - 1) / 1000)

                            xSBMat = ichk
                            FindSVFactorEND(PoltermCtr - 1, sdr1("PolicyTerm"))

                            xSV = Math.Round(ichk * svfactor / 100)

                            xLoan = xSV * 0.9
                            xLoan = xLoan - (xLoan Mod 250)
                        End If

                    End If


                End If

            End If
            Dim TaxSlabSaved As Double

            TaxSlabSaved = m.TaxSlabSaved

            ' Single-premium mode and terms under 10 years get no tax saving. Otherwise the slab
            ' from m.TaxSlabSaved is used.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlabSaved = 0
            Else
                If sdr1("PolicyTerm") < 10 Then
                    TaxSlabSaved = 0


                Else
                    If xSA / xAnnualisedPremium < 10 Then
                        TaxSlabSaved = 0
                        TaxSlabSaved = m.TaxSlabSaved
                    End If

                End If

            End If
            Dim icheck As Double
            icheck = 0

            If xAnnualisedPremium <= 100000 Then
                icheck = xAnnualisedPremium


            Else
                icheck = 100000


            End If

            ZZtaxSaved = Math.Round(icheck * TaxSlabSaved / 100)

            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            WriteLineInCashFlowEND()
        End While
        connselpresent.Close()
        connselpresent.Dispose()
        connselpresent = Nothing

        commnd.Dispose()
        commnd = Nothing

        ' As in the single-premium routine, this runs only after all yearly lines are written.
        CommonMatRoutine()
    End Sub

End Class
