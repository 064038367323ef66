' Computes policy values for two plan families on a Windows form and writes the results into the
' form's text boxes. docalculations154_155_156_157 takes a policy's DOC and FUP dates, mode, sum
' assured and term. It works out paid-up value, vested bonus, surrender and loan values and a
' projected maturity value, and shares that state with other form code through fields such as
' vestedbonus, SV and LV. docalculations165 derives entry age and paid years, reads and
' interpolates a maturity-amount table over OleDb, and turns it into paid-up, surrender and loan
' values. Both reduce dd/mm/yyyy strings to a month count of month + year*12.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations154_155_156_157(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim matvale As Double = 0
        Dim PV As Double
        Dim MatureFlag As Boolean = False
        Dim DoNotContinue As Boolean = False
        Dim ContinueDueToPSD As Boolean = False
        Dim NotRisk As Boolean = False
        PV = 0
        ' DOC months January to March give AorJ = "J"; any later month gives "A".
        If Val(Mid(xDOC, 4, 2)) < 4 Then AorJ = "J" Else AorJ = "A"
        If Not CmbStatusCode.Text = "Others" Then
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)
            ' check doc fup record is correct
            Dim xnMode As Integer = 0
            Dim FUPMonths As Double = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            Dim DOCMonths As Double = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            ' Converts the mode letter into months per instalment; an unlisted letter leaves 0.
            If Mid(xMode, 1, 1) = "Y" Then xnMode = 12
            If Mid(xMode, 1, 1) = "H" Then xnMode = 6
            If Mid(xMode, 1, 1) = "Q" Then xnMode = 3
            If Mid(xMode, 1, 1) = "M" Then xnMode = 1
            If Mid(xMode, 1, 1) = "S" Then xnMode = 1
            ' The FUP must fall a whole number of instalments after DOC. A mode of 0 makes the
            ' Double Mod return NaN, so that policy takes the error branch. Example: quarterly, 42
            ' months gives 42 Mod 3 = 0 and passes.
            If ((FUPMonths - DOCMonths) Mod xnMode) = 0 Then
                ' Paid-up and surrender values exist only after at least 36 months of premiums;
                ' otherwise every value is zeroed.
                If FUPMonths - DOCMonths >= 36 Then
                    Dim an As Integer
                    an = (FUPMonths - DOCMonths)
                    ' Whole years paid, for example 42 months becomes (42 - 6) / 12 = 3.
                    Dim YOP As Integer = (an - (an Mod 12)) / 12
                    FindPaidUpFactorMB(xPlanCode, YOP)
                    PV = xSA * PaidupFactorMB / 1000  ' Selected Plancode 
                    ' Vested bonus is 65 per thousand sum assured per paid year, for example
                    ' 100000 over 3 years gives 19500. It is also kept for the maturity figure.
                    vestedbonus = ((xSA * 65 / 1000) * YOP) ' my assumptiom
                    VBsavedForMaturity = vestedbonus
                    PV = PV + vestedbonus
                    ' now find out if the policy is to calculate interim settlement value for this year
                    Dim xMM = 0
                    ' first find out the MM for today
                    xMM = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12
                    m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
                    Dim MonthsInForceNow As Double = xMM - m.docMM
                    ' The current month is not counted as complete when today's day is earlier
                    ' than the DOC day.
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then MonthsInForceNow -= 1

                    ' The policy counts as matured when DOC plus the term in months lies before
                    ' today's month count.
                    MatureFlag = m.docMM + xPolTerm * 12 < xMM
                    If Not MatureFlag Then
                        Dim jx As Double = MonthsInForceNow Mod 12
                        Dim DeemedYOP As Double = (MonthsInForceNow - MonthsInForceNow Mod 12) / 12
                        ' A part year of 4 to 8 months adds half a year and 9 to 11 months adds a
                        ' full year, for example 53 months gives 4.5.
                        If jx > 3 And jx < 9 Then
                            DeemedYOP += 0.5
                        ElseIf jx > 8 Then
                            DeemedYOP += 1
                        End If
                        FindSVrate(xPolTerm, DeemedYOP)
                        SV = PV * svRATE / 100
                        LV = SV * 0.9
                        ' The loan value is 90% of SV cut down to a multiple of 250, for example
                        ' SV 10100 gives 9090, then 9000.
                        LV = LV - LV Mod 250
                    End If
                Else
                    PV = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                End If
                If Not MatureFlag Then
                    ' Future bonus is counted over the unpaid years only, for example a 20-year
                    ' term with 3 paid years gives 17.
                    Dim BonusYOP As Integer = (FUPMonths - DOCMonths)
                    BonusYOP = BonusYOP - (BonusYOP Mod 12)
                    BonusYOP = BonusYOP / 12
                    Dim BonusTERM As Integer = xPolTerm - BonusYOP
                    matvale = 0
                    If BonusYOP < 3 Then
                        ' With fewer than 3 paid years, the policy stops when its FUP month count
                        ' is below Today.Year*12 - 6, which is June of the previous year. This
                        ' check reads the system date, not TodayDate.
                        DoNotContinue = FUPMonths < Today.Year * 12 - 6
                    End If
                    If Not DoNotContinue Then
                        BonuscurrentRate = 65
                        Dim BonusValue As Double = (xSA * BonuscurrentRate * BonusTERM) / 1000
                        Select Case xPlanCode
                            Case 154
                                FABrate = 120
                            Case 155
                                FABrate = 100
                            Case 156
                                FABrate = 70
                            Case 157
                                FABrate = 70
                        End Select
                        Dim faby As Double = (xSA * FABrate) / 1000
                        ' Projected maturity value = 40% of sum assured + the plan's rate per
                        ' thousand + the vested bonus so far + the bonus for the remaining years.
                        matvale = (xSA * 0.4) + faby + VBsavedForMaturity + BonusValue
                    End If
                End If
            Else
                ' ContinueDueToPSD later stops the text boxes from being filled for this policy.
                MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                ContinueDueToPSD = True
            End If
        Else
            ' For status "Others", all values are zeroed, and the loop below writes these zeros
            ' into the boxes.
            vestedbonus = 0 : PV = 0 : SV = 0 : LV = 0 : MV = 0
        End If
        ' The text boxes are filled only for a policy that is neither matured nor in error. A
        ' matured policy gets only the message and zeroed fields, without a box update. When
        ' DoNotContinue is set, a second pass with NotRisk = True fills the boxes with a zero
        ' maturity value.
        Do
            If Not DoNotContinue Then
                If NotRisk OrElse Not MatureFlag Then
                    If NotRisk OrElse Not ContinueDueToPSD Then
                        NotRisk = False
                        ' now fill the textboxes
                        txtVB.Text = Math.Round(vestedbonus, 0) : txtPV.Text = Math.Round(PV, 0)
                        txtSV.Text = Math.Round(SV, 0) : txtLV.Text = Math.Round(LV, 0)
                        txtMatValue.Text = Math.Round(matvale, 0)
                    End If
                End If
                ' This inner loop always ends the Sub, at the latest on its second pass after the
                ' maturity message.
                Do
                    If Not MatureFlag Then
                        ContinueDueToPSD = False
                        Exit Sub
                    End If
                    MatureFlag = False
                    MsgBox("Policy has matured", MsgBoxStyle.Information, m.strCompany)
                    PV = 0 : vestedbonus = 0 : SV = 0 : LV = 0 : MV = 0
                Loop While True
            End If
            DoNotContinue = False
            matvale = 0 : NotRisk = True
        Loop While NotRisk
    End Sub

    Private Sub docalculations165(ByVal xpol As String, ByVal xPlancode As String, ByVal xpolterm As Integer, ByVal xPPT As Integer, ByVal xSA As Double, ByVal xMode As String, ByVal xDOC As String, ByVal xFUP As String, ByVal xDOB As String)
        Dim DOBDD As Integer = Mid(xDOB, 1, 2)
        Dim DOBMM As Integer = Mid(xDOB, 4, 2)
        Dim DOBYY As Integer = Mid(xDOB, 7, 4)
        Dim DOCDD As Integer
        DOCDD = Mid(xDOC, 1, 2)
        Dim DOCMM As Integer = Mid(xDOC, 4, 2)
        Dim DOCYY As Integer = Mid(xDOC, 7, 4)

        ' Age at entry subtracts DOB from DOC, borrowing 30 days or 12 months. 6 or more spare
        ' months round up, for example DOB 15/08/1980 and DOC 10/03/2010 give 29 years 6 months,
        ' so Age 30.
        If DOCDD < DOBDD Then
            DOCDD = DOCDD + 30
            DOCMM = DOCMM - 1
        End If
        Dim agedd As Integer = DOCDD - DOBDD
        If DOCMM < DOBMM Then
            DOCMM = DOCMM + 12
            DOCYY = DOCYY - 1
        End If
        Dim agemm As Integer = DOCMM - DOBMM
        Dim ageyy As Integer = DOCYY - DOBYY
        Dim Age As Integer
        If agemm <= 5 Then
            Age = ageyy
        Else
            Age = ageyy + 1
        End If
        Dim YOPinMonths As Integer = 0
        Dim yop As Integer = 0
        Dim PV As Double = 0
        Dim xDOCMonths As Integer = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
        Dim xFUPMonths As Integer = Val(Mid(xFUP, 4, 2)) + Val(Mid(xFUP, 7, 4)) * 12
        YOPinMonths = xFUPMonths - xDOCMonths
        ' Full years between DOC and FUP; the leftover months drive the interpolation below. For
        ' example, 63 months gives yop 5 with 3 months remaining.
        yop = (YOPinMonths - (YOPinMonths Mod 12)) / 12
        Dim RemainingYearMonths As Integer = YOPinMonths Mod 12

        If yop < 3 Then PV = 0
        Dim matsa As Double = 0
        Dim Matsa1 As Double = 0
        Dim cmd1 As OleDb.OleDbConnection
        Dim rd1 As OleDb.OleDbDataReader
        cmd1 = New OleDb.OleDbConnection(m.strConnXLDB)
        If cmd1.State = ConnectionState.Closed Then cmd1.Open()
        Try
        ' Looks up the table amount for this age and paid years; with no row, matsa stays 0.
        Dim sqlm As String = "Select matsa from jeevansaralmatvalues where age=? and term=?"
        Dim cmdm As New OleDb.OleDbCommand(sqlm, cmd1)
        cmdm.Parameters.AddWithValue("@age", Age)
        cmdm.Parameters.AddWithValue("@term", yop)
        rd1 = cmdm.ExecuteReader()
        rd1.Read()
        If rd1.HasRows Then
            matsa = rd1("matsa")
        End If
        Finally
            cmd1.Close()
        End Try
        Matsa1 = 0
        ' A part year moves matsa linearly toward the next term's amount, for example 3 leftover
        ' months add a quarter of the difference.
        If RemainingYearMonths > 0 Then
            Dim DiffinMatsa As Double
            Dim cmd2 As OleDb.OleDbConnection
            Dim rd2 As OleDb.OleDbDataReader
            cmd2 = New OleDb.OleDbConnection(m.strConnXLDB)
            If cmd2.State = ConnectionState.Closed Then cmd2.Open()
            Dim sqlm1 As String = "Select matsa from jeevansaralmatvalues where age=? and term=?"
            Dim cmdm1 As New OleDb.OleDbCommand(sqlm1, cmd2)
            cmdm1.Parameters.AddWithValue("@age", Age)
            cmdm1.Parameters.AddWithValue("@term", yop + 1)
            rd2 = cmdm1.ExecuteReader()
            rd2.Read()
            If rd2.HasRows Then
                Matsa1 = rd2("matsa")
            End If
            cmd2.Close()
            DiffinMatsa = Matsa1 - matsa
            matsa += (DiffinMatsa * RemainingYearMonths / 12)
        End If
        ' Reads the sum assured from txtSA rather than from xSA; the table amount applies per 250
        ' of sum assured, as a percentage.
        Dim crore As Double = Val(txtSA.Text) / 250
        PV = crore * matsa / 100
        Dim Reg179 As Double = 0
        ' Exactly 10 or 11 paid years add 30% or 25% of PV, shown in cmbLA179.
        If yop = 10 Then
            Reg179 = PV * 300 / 1000
        ElseIf yop = 11 Then
            Reg179 = PV * 250 / 1000
        End If
        cmbLA179.Text = Reg179.ToString
        PV += Reg179
        ' Under 3 paid years give nothing, while 3 and 4 years give 80% and 90% of the value.
        If yop < 3 Then
            PV = 0
        ElseIf yop = 3 Then
            PV = PV * 0.8
        ElseIf yop = 4 Then
            PV = PV * 0.9
        End If
        Dim xToday As Integer = Val(Mid(Mid(TodayDate.Text, 4, 2), 1, 2)) + Val(Mid(Mid(TodayDate.Text, 7, 4), 1, 4)) * 12
        Dim xDocDayMonths As Integer = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
        Dim xFupDayMonths As Integer = Val(Mid(xFUP, 4, 2)) + Val(Mid(xFUP, 7, 4)) * 12
        Dim TodayMonthsInforce As Integer = xToday - xDocDayMonths
        Dim FupMonthsInforce As Integer = xFupDayMonths - xDocDayMonths
        Dim DeltaMonths As Integer = 0
        Dim FupLesserThanToday As Boolean = False
        ' DeltaMonths is always the absolute gap between the FUP and today's month counts; the
        ' flag records which date is later.
        If FupMonthsInforce <= TodayMonthsInforce Then
            DeltaMonths = TodayMonthsInforce - FupMonthsInforce
            FupLesserThanToday = False
        Else
            DeltaMonths = FupMonthsInforce - TodayMonthsInforce
            FupLesserThanToday = True
        End If
        Dim DeltaYears As Double = 0
        ' Discounts PV when the FUP is after today and grows it otherwise, at 1.00645 per month.
        ' For example, PV 10000 two months past FUP gives 10129.
        DeltaYears = If(FupLesserThanToday, Math.Round((PV / (Math.Pow(1.00645, (DeltaMonths))))), Math.Round((PV * (Math.Pow(1.00645, (DeltaMonths))))))
        txtSV.Text = DeltaYears
        txtLV.Text = Val(txtSV.Text) * 0.9

        ' The loan value is 90% of SV cut down to a multiple of 250.
        txtLV.Text = Val(txtLV.Text) - Val(txtLV.Text) Mod 250
    End Sub
End Class
