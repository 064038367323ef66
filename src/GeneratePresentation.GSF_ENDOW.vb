' Reads one input row picked by three keys and expands it into one cash-flow line per policy year.
' Each pass of the loop fills class-level fields: age, calendar year, bonus, FAB, modal and
' annualised premium, surrender value, loan, risk covers and tax saving. It then calls
' WriteLineInCashFlowEND, which runs after those fields are set. The reader and connection are
' released in Finally, and CommonMatRoutine runs only after the whole loop finishes without an
' exception.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class GeneratePresentation
    Inherits Form

    Private Sub GSF_ENDOW(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim cmme As OleDbCommand
        Dim connme As OleDbConnection
        Dim gme As OleDbDataReader
        Dim testStringme As String
        ' OleDb binds "?" placeholders by position, not by name, so the three AddWithValue calls
        ' must stay in the order PSRNO1, psrno2, csrno.
        testStringme = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        connme = New OleDbConnection(m.strConnXLDB)
        Try
        ' The connection was created just above, so this check always finds it closed and opens
        ' it.
        If connme.State = ConnectionState.Closed Then
            connme.Open()
        End If
        cmme = New OleDbCommand(testStringme, connme)
        cmme.Parameters.AddWithValue("@psrno1", psrno1)
        cmme.Parameters.AddWithValue("@psrno2", psrno2)
        cmme.Parameters.AddWithValue("@csrno", csrno)
        gme = cmme.ExecuteReader

        Dim yyyy As Double
        Dim zzzz As Double
        Dim modeFactor As Integer


        ' Only the first matching row is used and the result of Read is not checked; if no row
        ' matches, the Item reads that follow throw, and Finally still runs.
        gme.Read()
        ' The counter and rates are reset here because they are class fields that would otherwise
        ' carry over from an earlier call.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        xPlanCode = gme.Item("plancode")
        xPolterm = gme.Item("PolicyTerm")
        xPrmTerm = gme.Item("PremiumTerm")
        xSOcount = gme.Item("SettlementOptionNumber")


        ' The loop runs once per policy year; a PolicyTerm of 20 gives PoltermCtr values 1 through
        ' 20.
        Do While PoltermCtr < gme.Item("Policyterm")
            IfFABincluded = gme.Item("FABincludedBIT")
            PoltermCtr = PoltermCtr + 1
            xcsrno = gme.Item("CSRNo")
            xpsrno1 = gme.Item("psrno1")
            xpsrno2 = gme.Item("psrno2")
            xAge = gme.Item("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC are taken as the start year, as in a dd/mm/yyyy text;
            ' "15/06/2010" in year 3 gives 2012.
            xYear = Val(VB.Mid((gme.Item("DOC")), 7, 4)) + (PoltermCtr - 1)
            xSA = gme.Item("BaseSumAssured")
            'Base multiplier
            If gme.Item("Plancode") = "088" Or gme.Item("Plancode") = "88" Then
                ' This multiplier scales the sum assured in the natural risk cover further down.
                xsaMultiplier = 2
            Else
                If gme.Item("Plancode") <> "133" Then
                    xsaMultiplier = 1
                Else
                    xsaMultiplier = 3
                End If
            End If
            'Bonus rate
            xbonusRate = gme.Item("ProjectedBonusRate")
            ' The bonus grows linearly with years in force: rate 40, sum assured 100000, year 5
            ' gives 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * (PoltermCtr) / 1000)

            'FAB RATE
            If PoltermCtr >= 15 Then
                ' A FAB lookup is made only from year 15 on; the rate used below is FABrate, which
                ' was reset to 0 before the loop.
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            ' A flag of "N" forces the rate to zero whatever the lookup produced.
            If IfFABincluded = "N" Then
                FABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * (FABrate / 1000))
            xlaRate = 0
            xlaAmount = 0
            xTRSA = gme.Item("TermSumAssured")
            xCIRsa = gme.Item("CIRSumAssured")
            XMode = gme.Item("PremiumMode")

            modeFactor = 0
            ' modeFactor is the number of payments per year; "S" counts as 1, and an unlisted
            ' letter leaves it 0.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                modeFactor = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                modeFactor = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                modeFactor = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                modeFactor = 12
            End If

            'added on 31jan2019
            yyyy = xaccsa / 1000 / modeFactor
            ' The accident sum assured applies only up to age 70.
            If xAge <= 70 Then
                xaccsa = gme.Item("AccSumAssured")
            Else
                xaccsa = 0
            End If
            'end
            '*********************************

            If PoltermCtr > gme.Item("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                ' Past age 70, the previous year's modal premium is reduced by yyyy, and the
                ' annualised figure is rebuilt from it.
                If xAge > 70 Then
                    xModalPremium = xModalPremium - yyyy
                    xAnnualisedPremium = Math.Round(xModalPremium * modeFactor)
                    '*********************************

                ElseIf Mid(XMode, 1, 1) = "Y" Then
                    ' For plan "814" in year 1 only, the ST premium column is added; the CStr
                    ' comparison matches PoltermCtr = 1.
                    If CStr(gme.Item("Plancode")) = "814" And CStr(PoltermCtr) = "1" Then
                        xModalPremium = gme.Item("BaseYlyPremium") + gme.Item("AccYlyPremium") + gme.Item("TRYlyPremium") + gme.Item("CIRYlyPremium") + gme.Item("cirPWBYlyPremium") + gme.Item("STYlyPremium")
                    Else
                        xModalPremium = gme.Item("BaseYlyPremium") + gme.Item("AccYlyPremium") + gme.Item("TRYlyPremium") + gme.Item("CIRYlyPremium") + gme.Item("cirPWBYlyPremium")
                    End If
                    xAnnualisedPremium = xModalPremium
                ElseIf Mid(XMode, 1, 1) = "H" Then
                    If CStr(gme.Item("Plancode")) = "814" And CStr(PoltermCtr) = "1" Then
                        xModalPremium = gme.Item("BaseHlyPremium") + gme.Item("AccHlyPremium") + gme.Item("TRHlyPremium") + gme.Item("CIRHlyPremium") + gme.Item("cirPWBHlyPremium") + gme.Item("STHlyPremium")
                    Else
                        xModalPremium = gme.Item("BaseHlyPremium") + gme.Item("AccHlyPremium") + gme.Item("TRHlyPremium") + gme.Item("CIRHlyPremium") + gme.Item("cirPWBHlyPremium")
                    End If
                    xAnnualisedPremium = xModalPremium * 2
                ElseIf Mid(XMode, 1, 1) = "Q" Then
                    If CStr(gme.Item("Plancode")) = "814" And CStr(PoltermCtr) = "1" Then
                        xModalPremium = gme.Item("BaseQlyPremium") + gme.Item("AccQlyPremium") + gme.Item("TRQlyPremium") + gme.Item("CIRQlyPremium") + gme.Item("cirPWBQlyPremium") + gme.Item("STQlyPremium")
                    Else
                        xModalPremium = gme.Item("BaseQlyPremium") + gme.Item("AccQlyPremium") + gme.Item("TRQlyPremium") + gme.Item("CIRQlyPremium") + gme.Item("cirPWBQlyPremium")
                    End If
                    xAnnualisedPremium = xModalPremium * 4
                ElseIf Mid(XMode, 1, 5) = "M-ORD" Then
                    If CStr(gme.Item("Plancode")) = "814" And CStr(PoltermCtr) = "1" Then
                        xModalPremium = gme.Item("BaseMlyORDPremium") + gme.Item("AccMlyORDPremium") + gme.Item("TRMlyORDPremium") + gme.Item("CIRMlyORDPremium") + gme.Item("cirPWBMlyORDPremium") + gme.Item("STMlyORDPremium")
                    Else
                        xModalPremium = gme.Item("BaseMlyORDPremium") + gme.Item("AccMlyORDPremium") + gme.Item("TRMlyORDPremium") + gme.Item("CIRMlyORDPremium") + gme.Item("cirPWBMlyORDPremium")
                    End If
                    xAnnualisedPremium = xModalPremium * 12
                ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                    If CStr(gme.Item("Plancode")) = "814" And CStr(PoltermCtr) = "1" Then
                        xModalPremium = gme.Item("BaseMlyECSPremium") + gme.Item("AccMlyECSPremium") + gme.Item("TRMlyECSPremium") + gme.Item("CIRMlyECSPremium") + gme.Item("cirPWBMlyECSPremium") + gme.Item("STMlyECSPremium")
                    Else
                        xModalPremium = gme.Item("BaseMlyECSPremium") + gme.Item("AccMlyECSPremium") + gme.Item("TRMlyECSPremium") + gme.Item("CIRMlyECSPremium") + gme.Item("cirPWBMlyECSPremium")
                    End If
                    xAnnualisedPremium = xModalPremium * 12
                End If
            End If

            'Surrender Value
            'added on the 31JAN2019
            zzzz = 0

            ' For terms over 9, years 1 to 3 pay no surrender value. From year 4, term 20, year 5,
            ' SA 100000, bonus 40: 4/20*100000 = 20000 plus 16000 bonus gives 36000, and svfactor
            ' 30 gives 10800.
            If gme.Item("Policyterm") > 9 Then
                If (PoltermCtr <> 1 And PoltermCtr <> 2 And PoltermCtr <> 3) Then
                    zzzz = (((PoltermCtr - 1) / gme.Item("PolicyTerm")) * xSA)
                    zzzz = zzzz + ((xbonusRate * xSA * (PoltermCtr - 1)) / 1000)
                    xSBMat = zzzz
                    FindSVFactorEND(PoltermCtr - 1, gme.Item("PolicyTerm"))
                    xSV = Math.Round((zzzz * svfactor) / 100)
                    ' The loan is 90% of the surrender value, rounded down to a multiple of 250:
                    ' 10800*0.9 = 9720, minus 220, gives 9500.
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                Else
                    xSV = 0
                    xLoan = 0
                End If
            Else
                ' Terms of 6 to 9 pay nothing in years 1 and 2. A term of 5 pays nothing in year
                ' 1. Terms under 5 assign nothing, so xSV and xLoan keep their earlier values.
                If gme.Item("Policyterm") <> 5 Then
                    If gme.Item("Policyterm") > 5 And gme.Item("policyterm") < 10 Then
                        If PoltermCtr = 1 Or PoltermCtr = 2 Then
                            xSV = 0
                            xLoan = 0
                        Else
                            If PoltermCtr <= 2 Then
                                zzzz = (((PoltermCtr - 1) / gme.Item("PolicyTerm")) * xSA)
                                xSBMat = zzzz
                                FindSVFactorEND(PoltermCtr, gme.Item("PolicyTerm"))
                                xSV = Math.Round((zzzz * svfactor) / 100)
                                xLoan = xSV * 0.9
                                xLoan = xLoan - (xLoan Mod 250)
                            Else
                                zzzz = (((PoltermCtr - 1) / gme.Item("PolicyTerm")) * xSA)
                                zzzz = zzzz + ((xbonusRate * xSA * (PoltermCtr - 1)) / 1000)
                                xSBMat = zzzz
                                FindSVFactorEND(PoltermCtr - 1, gme.Item("PolicyTerm"))
                                xSV = Math.Round((zzzz * svfactor) / 100)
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
                        If PoltermCtr <= 3 Then
                            ' In years 2 and 3 of a five-year term, the base leaves out bonus and
                            ' xSBMat is not updated.
                            zzzz = (((PoltermCtr - 1) / gme.Item("PolicyTerm")) * xSA)
                            FindSVFactorEND(PoltermCtr - 1, gme.Item("PolicyTerm"))
                            xSV = Math.Round((zzzz * svfactor) / 100)
                            xLoan = xSV * 0.9
                            xLoan = xLoan - (xLoan Mod 250)
                        Else
                            zzzz = (((PoltermCtr - 1) / gme.Item("PolicyTerm")) * xSA)
                            zzzz = zzzz + ((xbonusRate * xSA * (PoltermCtr - 1)) / 1000)
                            xSBMat = zzzz
                            FindSVFactorEND(PoltermCtr - 1, gme.Item("PolicyTerm"))
                            xSV = Math.Round((zzzz * svfactor) / 100)
                            xLoan = xSV * 0.9
                            xLoan = xLoan - (xLoan Mod 250)
                        End If
                    End If
                End If
            End If
            '******************************************************
            If xPlanCode <> "090" And xPlanCode <> "90" Then
                ' Plans other than "090"/"90" add the multiplied sum assured, term cover, bonus
                ' and FAB; those plans count the term cover alone. Accident cover always adds
                ' xaccsa on top.
                xNaturalRiskCover = (xSA * xsaMultiplier) + xTRSA + xBonusAmount + xFABamount
                xAccidentRiskCover = xaccsa + xNaturalRiskCover
            Else
                xNaturalRiskCover = xTRSA
                xAccidentRiskCover = xaccsa + xNaturalRiskCover
            End If
            ' Tax relief is zeroed for mode "S", for terms under 10, and when SA is less than 10
            ' times the annualised premium. With a zero premium, xSA/0 gives infinity, so the rate
            ' stays, but the saving still comes to 0.
            Dim localTax As Double = m.TaxSlabSaved

            If Mid(XMode, 1, 1) = "S" Then
                localTax = 0
            Else

                If gme.Item("PolicyTerm") < 10 Then
                    localTax = 0
                Else
                    If xSA / xAnnualisedPremium < 10 Then
                        localTax = 0
                    End If
                End If
            End If
            Dim limitpremium As Double = 0
            ' The premium eligible for relief is capped at 100000: a premium of 150000 at 30%
            ' saves 30000 and leaves a net 120000.
            If xAnnualisedPremium <= 100000 Then
                limitpremium = xAnnualisedPremium
            Else
                limitpremium = 100000
            End If
            ZZtaxSaved = Math.Round((limitpremium * localTax) / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            ' The writer reads the shared fields set above, so every assignment for the year must
            ' come before this call.
            WriteLineInCashFlowEND()

        Loop
        Finally
        ' gme and cmme stay Nothing if opening the connection or building the command failed,
        ' hence the checks; the reader is closed before the connection.
        If gme IsNot Nothing Then gme.Close()
        connme.Close()
        connme.Dispose()
        connme = Nothing
        If cmme IsNot Nothing Then cmme.Dispose()
        cmme = Nothing
        End Try
        ' This runs only when no exception escaped, and after the database resources are released.
        CommonMatRoutine()
    End Sub
End Class
