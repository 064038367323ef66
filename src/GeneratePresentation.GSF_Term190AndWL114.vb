' Builds a year-by-year projection for two plans. Each routine reads one record from the
' inputtoPresentation table through OleDb, then for each policy year works out age, calendar year,
' bonus, premium, tax saving and cover. It stores these in form-level fields and calls
' WriteLineInCashFlowEND, which takes no arguments, so every field must be set before that call.
' GSF_Term190 stops after PolicyTerm years. GSF_WL114 runs until age 100, then sets the maturity
' amount and calls CommonMatRoutine.
Imports System.Data.OleDB
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form
#Region "Declaration"
#End Region
#Region "GeneratePresentationFile-pro999"
    ''' <summary>
    ''' Emits one projection row for each policy year from 1 to PolicyTerm, using only the first
    ''' record that matches the three keys.
    ''' </summary>
    Private Sub GSF_Term190(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        ' csrno is concatenated into the SQL, while the two PSRNO values are positional "?"
        ' placeholders; OleDb binds by order, so the AddWithValue calls must stay in this order.
        Dim strSQL As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno
        Dim cnFill As OleDbConnection
        cnFill = New OleDbConnection(m.strConnXLDB)
        If cnFill.State = ConnectionState.Closed Then
            cnFill.Open()
        End If

        Dim cmdFill As OleDbCommand
        cmdFill = New OleDbCommand(strSQL, cnFill)
        ' Prefixing "" turns a Nothing argument into an empty string, so each placeholder always
        ' receives a value.
        cmdFill.Parameters.AddWithValue("@psrno1", "" & psrno1)
        cmdFill.Parameters.AddWithValue("@psrno2", "" & psrno2)
        Dim rsFill As OleDbDataReader
        rsFill = cmdFill.ExecuteReader

        rsFill.Read()

        Dim x As Double
        Dim xModevalue As Integer
        Dim TaxRate As Double

        ' These shared fields are reset so values from an earlier projection do not carry into
        ' this one.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        Do While 1 = 1
            ' PoltermCtr is the 1-based policy year; with PolicyTerm 20 the loop writes 20 rows
            ' and exits on the 21st pass.
            If PoltermCtr < rsFill("Policyterm") Then
                PoltermCtr = PoltermCtr + 1

                xcsrno = rsFill("CSRNo")
                xpsrno1 = rsFill("psrno1")
                xpsrno2 = rsFill("psrno2")
                xSOcount = rsFill("SettlementOptionNumber")
                XMode = Mid$(rsFill("premiummode"), 1, 1)
                ' Age and year both advance one per policy year; characters 7 to 10 of DOC are
                ' taken as the year, so "15/04/2020" in year 3 gives 2022.
                xAge = rsFill("EntryAge") + (PoltermCtr - 1)
                xYear = Val(Mid$(rsFill("DOC"), 7, 4)) + PoltermCtr - 1
                xSA = rsFill("BaseSumAssured")
                x = rsFill("BaseSinglePremium")
                xsaMultiplier = 1
                xbonusRate = rsFill("ProjectedBonusRate")

                ' Bonus grows linearly as rate per thousand of sum assured times years in force:
                ' rate 45, SA 500000, year 10 gives 45*500000*10/1000 = 225000.
                xBonusAmount = Math.Round((xbonusRate * xSA * (PoltermCtr)) / 1000)
                If PoltermCtr >= 15 Then
                    FindFABrate(PoltermCtr, xSA)
                Else
                    xFABrate = 0
                End If
                xFABrate = 0
                xFABamount = Math.Round((xSA * xFABrate) / 1000)
                xlaRate = 0
                xlaAmount = 0
                xTRSA = 0
                xCIRsa = 0
                xModevalue = 0

                ' Instalments per year by the mode's first letter: Y or S 1, H 2, Q 4, M 12; any
                ' other letter shows a message and ends the whole projection.
                If Mid$(XMode, 1, 1) = "Y" Or Mid$(XMode, 1, 1) = "S" Then
                    xModevalue = 1
                ElseIf Mid$(XMode, 1, 1) = "H" Then
                    xModevalue = 2
                ElseIf Mid$(XMode, 1, 1) = "Q" Then
                    xModevalue = 4
                ElseIf Mid$(XMode, 1, 1) = "M" Then
                    xModevalue = 12
                Else
                    MsgBox("Mode Wrong", MsgBoxStyle.Information, m.strCompany)
                    Exit Sub
                End If
                xaccsa = 0

                ' Premium is paid while the zero-based year index is below PremiumTerm; with
                ' PremiumTerm 15, years 1 to 15 pay and year 16 onward shows 0.
                If Not ((PoltermCtr - 1) < rsFill("PremiumTerm")) Then
                    xAnnualisedPremium = 0
                Else
                    If Mid$(XMode, 1, 1) = "Y" Then
                        xModalPremium = rsFill("BaseYlyPremium")
                        xAnnualisedPremium = xModalPremium
                    ElseIf Mid$(XMode, 1, 1) = "S" Then
                        xModalPremium = rsFill("BaseSinglePremium")
                        xAnnualisedPremium = xModalPremium * 1
                    ElseIf Mid$(XMode, 1, 1) = "H" Then
                        xModalPremium = (rsFill("BaseHlyPremium"))
                        xAnnualisedPremium = xModalPremium * 2
                    End If

                End If


                xSV = 0
                xLoan = 0
                xSBMat = 0
                xNaturalRiskCover = xSA
                xAccidentRiskCover = xNaturalRiskCover
                'cal ANNUAL PRE BY DEDUCTION 
                Dim PREforSlab As Double
                ' Tax saving uses the stored slab rate, but is zero for single premium, a policy
                ' term under 10, or a sum assured below ten times the annualised premium.
                TaxRate = m.TaxSlabSaved ' tax slab saved 
                If Mid$(XMode, 1, 1) = "S" Then
                    TaxRate = 0
                ElseIf rsFill("PolicyTerm") < 10 Then
                    TaxRate = 0
                ElseIf ((xSA / xAnnualisedPremium) < 10) Then ' base sum assured f6/3m
                    TaxRate = 0
                End If
                PREforSlab = 0

                ' Only premium up to 100000 qualifies: 120000 at a 30 percent slab saves
                ' 100000*30/100 = 30000, leaving 90000 net.
                If xAnnualisedPremium <= 100000 Then
                    PREforSlab = xAnnualisedPremium
                Else
                    PREforSlab = 100000
                End If

                ZZtaxSaved = Math.Round(PREforSlab * TaxRate / 100)
                ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

                xPlanCode = rsFill("plancode")

                xPolterm = rsFill("PolicyTerm")
                xPrmTerm = rsFill("PremiumTerm")
                ' Writes the row from the fields set above for this policy year.
                WriteLineInCashFlowEND()
            Else
                Exit Do
            End If
        Loop
        ' The reader is not closed on its own; closing the connection ends it.
        cnFill.Close()
        cnFill.Dispose()
        cnFill = Nothing
        cmdFill.Dispose()
        cmdFill = Nothing
    End Sub
    ''' <summary>
    ''' Parameters are untyped, and xcsrno goes through Val, so a non-numeric value becomes 0 in the
    ''' SQL.
    ''' </summary>
    Private Sub GSF_WL114(ByVal xpsrno1, ByVal xpsrno2, ByVal xcsrno)
        Dim strSQL As String
        Dim xbonusAmt As Double
        Dim TaxRate As Double

        strSQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & Val(xcsrno)
        Dim cnFill As OleDbConnection
        cnFill = New OleDbConnection(m.strConnXLDB)
        If cnFill.State = ConnectionState.Closed Then
            cnFill.Open()
        End If

        Dim cmdFill As OleDbCommand
        cmdFill = New OleDbCommand(strSQL, cnFill)
        cmdFill.Parameters.AddWithValue("@psrno1", "" & xpsrno1)
        cmdFill.Parameters.AddWithValue("@psrno2", "" & xpsrno2)
        Dim rsFill As OleDbDataReader
        rsFill = cmdFill.ExecuteReader

        rsFill.Read()
        ' Without a matching record no rows are written and a message is shown instead.
        If rsFill.HasRows Then
            PoltermCtr = 0
            xbonusRate = 0
            xFABrate = 0
            FABrate = 0
            xbonusAmt = 0
            Do While 1 = 1
                ' Projects to age 100: entry age 35 gives 65 rows covering ages 35 to 99.
                If PoltermCtr < (100 - rsFill("entryage")) Then
                    PoltermCtr = PoltermCtr + 1

                    xcsrno = rsFill("CSRNo")
                    xpsrno1 = rsFill("psrno1")
                    xpsrno2 = rsFill("psrno2")
                    xSOcount = rsFill("SettlementOptionNumber")
                    xAge = rsFill("EntryAge") + (PoltermCtr - 1)
                    xYear = Val(Mid$(rsFill("DOC"), 7, 4)) + PoltermCtr - 1
                    xSA = rsFill("BaseSumAssured")
                    xPlanCode = "114"
                    xPolterm = rsFill("PolicyTerm")
                    xPrmTerm = rsFill("premiumterm")


                    xsaMultiplier = 1
                    ' The string "100" is implicitly converted to a rate of 100 per thousand.
                    xbonusRate = "100"
                    ' Bonus accrues while entry age plus years in force is at most 66, then stays
                    ' at the last accrued value held in xbonusAmt. Entry age 30 accrues through
                    ' year 36, and year 37 onward repeats that figure.
                    If Not ((rsFill("entryage") + PoltermCtr) <= 66) Then
                        xBonusAmount = xbonusAmt
                    Else
                        xBonusAmount = Math.Round((xbonusRate * xSA * (PoltermCtr)) / 1000)
                        xbonusAmt = xBonusAmount
                    End If
                    xFABrate = 0
                    xFABrate = 0
                    xFABamount = Math.Round((xSA * FABrate) / 1000)
                    xlaRate = 0
                    xlaAmount = 0
                    xTRSA = 0
                    xCIRsa = 0
                    Dim xModevalue As Integer
                    XMode = rsFill("PremiumMode")
                    xModevalue = 0
                    If Mid$(XMode, 1, 1) = "Y" Or Mid$(XMode, 1, 1) = "S" Then
                        xModevalue = 1
                    ElseIf Mid$(XMode, 1, 1) = "H" Then
                        xModevalue = 2
                    ElseIf Mid$(XMode, 1, 1) = "Q" Then
                        xModevalue = 4
                    ElseIf Mid$(XMode, 1, 1) = "M" Then
                        xModevalue = 12
                    End If
                    ' The per-instalment accident charge is xaccsa per thousand divided by
                    ' instalments per year; it is computed before xaccsa is refreshed below, so it
                    ' uses the value left from the previous year.
                    Dim xYearlyAccridentRate As Double
                    xYearlyAccridentRate = 0
                    xYearlyAccridentRate = xaccsa / 1000
                    xYearlyAccridentRate = (xYearlyAccridentRate / xModevalue)
                    ' Accident cover applies only up to age 70.
                    If xAge <= 70 Then
                        xaccsa = rsFill("AccSumAssured")
                    Else
                        xaccsa = 0
                    End If


                    ' After PremiumTerm years, premium and accident cover are both zero.
                    If PoltermCtr > rsFill("PremiumTerm") Then
                        xModalPremium = 0
                        xAnnualisedPremium = 0
                        xaccsa = 0
                    Else
                        ' Past age 70, the accident charge is subtracted from the modal premium
                        ' kept from the previous year and re-annualised with the instalment count.
                        If xAge > 70 Then ''' Edited on 22-Jan-2018 for Accidental RIDER
                            xModalPremium = xModalPremium - xYearlyAccridentRate
                            xAnnualisedPremium = Math.Round(xModalPremium * xModevalue)

                            xaccsa = 0
                        ElseIf Mid$(XMode, 1, 1) = "Y" Then
                            xModalPremium = rsFill("BaseYlyPremium") + rsFill("AccYlyPremium") + rsFill("TRYlyPremium") + rsFill("CIRYlyPremium") + rsFill("cirPWBYlyPremium") + rsFill("STYlyPremium")
                            xAnnualisedPremium = xModalPremium
                        ElseIf Mid$(XMode, 1, 1) = "H" Then
                            xModalPremium = rsFill("BaseHlyPremium") + rsFill("AccHlyPremium") + rsFill("TRHlyPremium") + rsFill("CIRHlyPremium") + rsFill("cirPWBHlyPremium")
                            xAnnualisedPremium = xModalPremium * 2
                        ElseIf Mid$(XMode, 1, 1) = "Q" Then
                            xModalPremium = rsFill("BaseQlyPremium") + rsFill("AccQlyPremium") + rsFill("TRQlyPremium") + rsFill("CIRQlyPremium") + rsFill("cirPWBQlyPremium")
                            xAnnualisedPremium = xModalPremium * 4
                        ElseIf Mid$(XMode, 1, 3) = "Mon" Then
                            xModalPremium = rsFill("BaseMlyORDPremium") + rsFill("AccMlyORDPremium") + rsFill("TRMlyORDPremium") + rsFill("CIRMlyORDPremium") + rsFill("cirPWBMlyORDPremium")
                            xAnnualisedPremium = xModalPremium * 12
                        ElseIf Mid$(XMode, 1, 5) = "M-ECS" Then
                            xModalPremium = rsFill("BaseMlyECSPremium") + rsFill("AccMlyECSPremium") + rsFill("TRMlyECSPremium") + rsFill("cirMlyECSPremium") + rsFill("CHLDPWBMlyECSPremium")
                            xAnnualisedPremium = xModalPremium * 12
                        End If

                    End If
                    xSV = 0
                    xLoan = 0

                    ' Death cover adds term-rider sum, accrued bonus and FAB to the base sum;
                    ' accident cover then adds the accident rider sum.
                    xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
                    xAccidentRiskCover = xaccsa + xNaturalRiskCover

                    'cal ANNUAL PRE BY DEDUCTION 
                    TaxRate = m.TaxSlabSaved ' tax slab saved 
                    If Mid$(XMode, 1, 1) = "S" Then
                        TaxRate = 0
                    ElseIf rsFill("PolicyTerm") < 10 Then
                        TaxRate = 0
                    ElseIf ((xSA / xAnnualisedPremium) < 10) Then ' base sum assured f6/3m
                        TaxRate = 0
                    End If
                    Dim PREforSlab As Double
                    PREforSlab = 0

                    If xAnnualisedPremium <= 100000 Then
                        PREforSlab = xAnnualisedPremium
                    Else
                        PREforSlab = 100000
                    End If

                    ZZtaxSaved = Math.Round(PREforSlab * TaxRate / 100)
                    ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

                    ' Overwrites the "114" set earlier with the record's plancode, so the row uses
                    ' the stored code.
                    xPlanCode = rsFill("plancode")

                    xPolterm = rsFill("PolicyTerm")
                    xPrmTerm = rsFill("PremiumTerm")
                    WriteLineInCashFlowEND()
                Else
                    Exit Do

                End If
            Loop
            cnFill.Close()
            cnFill.Dispose()
            cnFill = Nothing
            cmdFill.Dispose()
            cmdFill = Nothing
            ' Maturity uses the last year's sum assured, bonus and FAB, and is set before
            ' CommonMatRoutine runs.
            xSBMat = xSA + xBonusAmount + xFABamount
            CommonMatRoutine()
        Else
            MsgBox("No Record Found in 'InputtoPresentation'", MsgBoxStyle.Information, m.strCompany)
        End If

    End Sub
#End Region
End Class
