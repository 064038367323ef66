' Computes an internal rate of return for several policy cash-flow layouts. Each routine fills the
' shared array vals by year, with premiums as positive values and benefits as negative ones. It
' calls DoSave once, then searches for the rate that rolls the flows forward to a zero final
' balance. The search raises a percentage guess in steps, backs off and divides the step by ten
' each time the balance turns positive, and calls BringFromHeaven before every retry. The result
' goes into IRR and txtIRR, and CBirr is checked; the 178 routines also keep the number in
' IrrDouble.
Imports System.Data.SQLite
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Premiums are placed at indices 0 through LP-1, and benefits at PolTerm-8, -6, -4, -2 and
    ''' PolTerm. PolTerm must be at least 8 and no more than 101, or an index falls outside vals.
    ''' </summary>
    Private Sub CalIRR159R(PolTerm, Prm, MatAmt, LP, SA)
        ReDim safeHeaven(101), vals(101)
        Dim divisions As Integer, SA_LastYear As Double, SA_LYS As Double, LoadSATob As Double, LoadBonTob As Double, MaxPos As Short = 0, counter1 As Short = 0
        Dim oldrate As Double = 0, currentrate As Short = 0, PresentValue As Double = 0, GuessLoopConter As Short = 0, Gussirr As Double = 0, counter2 As Short = 0, i As Integer = 0

        ' The four instalments are 20%, 20%, 30% and 30% of SA, and PolTerm adds MatAmt minus SA,
        ' so the benefits add up to MatAmt. For example, SA 100000, MatAmt 150000 and PolTerm 20
        ' give -20000 at 12 and 14, -30000 at 16 and 18, and -50000 at 20.
        SA_LastYear = 0.2 * (SA)
        SA_LYS = 0.2 * (SA)
        LoadSATob = 0.3 * (SA)
        LoadBonTob = 0.3 * (SA)

        divisions = LP - 1

        ' A Do...Loop While runs its body before testing, so vals(0) gets Prm even when LP is 0 or
        ' less.
        i = 0
        Do
            vals(i) = Prm
            i = i + 1
        Loop While i <= divisions
        vals(PolTerm - 0) = -(MatAmt - SA)
        vals(PolTerm - 2) = -LoadBonTob

        vals(PolTerm - 4) = -LoadSATob
        vals(PolTerm - 6) = -SA_LastYear
        vals(PolTerm - 8) = -SA_LYS

        ' MaxPos becomes the last nonzero index from 1 to 100, and index 0 is never examined.
        ' Because MaxPos is at most 100, the roll-forward's write to MaxPos+1 stays inside the 101
        ' bound.
        counter1 = 0
        Do While counter1 < 100
            counter1 = counter1 + 1
            If vals(counter1) <> 0 Then MaxPos = counter1
        Loop
        currentrate = 1
        oldrate = 0
        Gussirr = 1

        ' The roll-forward below overwrites vals in place, so the flows are saved here before the
        ' first pass.
        DoSave()
        Dim IrrText As String = ""

Calculationroutine:
        ' currentrate never changes, so this loop ends only through Exit Do. The GoTo re-enters it
        ' with the updated oldrate and Gussirr.
        Do While currentrate = 1
            oldrate = oldrate + Gussirr
            PresentValue = 0
            GuessLoopConter = -1
            ' Each pass grows vals(k) by the trial rate and adds it into vals(k+1), so
            ' vals(MaxPos) ends as the future value of every flow. For example, flows 100, 0, -150
            ' at 10% become 110 and then 121 - 150 = -29.
            Do While GuessLoopConter < (MaxPos - 0)

                GuessLoopConter = GuessLoopConter + 1
                PresentValue = vals(GuessLoopConter) * (1 + oldrate / 100)
                vals(GuessLoopConter + 1) = vals(GuessLoopConter + 1) + PresentValue
            Loop

            ' A positive end balance means the guess is too high, so the step is undone and shrunk
            ' tenfold. A negative balance keeps the step and adds it again on the next pass. Steps
            ' run 1, 0.1, 0.01 and so on, and the sixth overshoot ends the search with a rate that
            ' still leaves a negative balance.
            If vals(MaxPos) <> 0 Then
                If vals(MaxPos) >= 0 Then
                    oldrate = oldrate - Gussirr
                    Gussirr = Gussirr / 10
                    counter2 = counter2 + 1
                End If
                ' Both a shrink and a plain step-up restore vals before the next pass. If even a
                ' 1% guess gives a positive balance, every round backs off to 0, and 0 is
                ' reported.
                If counter2 <= 5 Then
                    Call BringFromHeaven()

                    GoTo Calculationroutine
                Else
                    ' Str puts a leading space before a positive number, so six characters keep it
                    ' plus five more. For example, 7.17734 becomes " 7.177 %".
                    IrrText = Str(oldrate)
                    IRR = Mid(IrrText, 1, 6) & " %"
                    txtIRR.Text = IRR
                    CBirr.CheckState = CheckState.Checked
                    Exit Do
                End If
            Else
                ' An exact zero end balance means the guess is the rate. This branch sets IRR and
                ' updates txtIRR and CBirr.
                IrrText = Str(oldrate)
                IRR = Mid(IrrText, 1, 6) & "%"
                txtIRR.Text = IRR
                CBirr.CheckState = CheckState.Checked
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Builds the same layout and runs the same search as CalIRR159R, with identical results for
    ''' identical arguments.
    ''' </summary>
    Private Sub CalIRR159S(PolTerm, Prm, MatAmt, LP, SA)
        ReDim safeHeaven(101), vals(101)
        Dim divisions As Integer, SA_LastYear As Double, SA_LYS As Double, LoadSATob As Double, LoadBonTob As Double, MaxPos As Short = 0, counter1 As Short = 0
        Dim oldrate As Double = 0, currentrate As Short = 0, PresentValue As Double = 0, GuessLoopConter As Short = 0, Gussirr As Double = 0, counter2 As Short = 0, i As Integer = 0

        SA_LastYear = 0.2 * (SA)
        SA_LYS = 0.2 * (SA)
        LoadSATob = 0.3 * (SA)
        LoadBonTob = 0.3 * (SA)

        divisions = LP - 1

        i = 0
        Do
            vals(i) = Prm
            i = i + 1
        Loop While i <= divisions
        vals(PolTerm - 0) = -(MatAmt - SA)
        vals(PolTerm - 2) = -LoadBonTob

        vals(PolTerm - 4) = -LoadSATob
        vals(PolTerm - 6) = -SA_LastYear
        vals(PolTerm - 8) = -SA_LYS

        counter1 = 0
        Do While counter1 < 100
            counter1 = counter1 + 1
            If vals(counter1) <> 0 Then MaxPos = counter1
        Loop
        currentrate = 1
        oldrate = 0
        Gussirr = 1

        DoSave()
        Dim IrrText As String = ""

Calculationroutine:
        Do While currentrate = 1
            oldrate = oldrate + Gussirr
            PresentValue = 0
            GuessLoopConter = -1
            Do While GuessLoopConter < (MaxPos - 0)

                GuessLoopConter = GuessLoopConter + 1
                PresentValue = vals(GuessLoopConter) * (1 + oldrate / 100)
                vals(GuessLoopConter + 1) = vals(GuessLoopConter + 1) + PresentValue
            Loop

            If vals(MaxPos) <> 0 Then
                If vals(MaxPos) >= 0 Then
                    oldrate = oldrate - Gussirr
                    Gussirr = Gussirr / 10
                    counter2 = counter2 + 1
                End If
                If counter2 <= 5 Then
                    Call BringFromHeaven()

                    GoTo Calculationroutine
                Else
                    IrrText = Str(oldrate)
                    IRR = Mid(IrrText, 1, 6) & " %"
                    txtIRR.Text = IRR
                    CBirr.CheckState = CheckState.Checked
                    Exit Do
                End If
            Else
                IrrText = Str(oldrate)
                IRR = Mid(IrrText, 1, 6) & "%"
                txtIRR.Text = IRR
                CBirr.CheckState = CheckState.Checked
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Uses one payment SP at year 0 and MatAmt at PolTerm. For example, SP 100000, MatAmt 200000
    ''' and PolTerm 10 give about 7.177%, the tenth root of 2 less one.
    ''' </summary>
    Private Sub CalIRR171(ByVal PolTerm, ByVal SP, ByVal MatAmt)
        ReDim safeHeaven(101), vals(101)

        Dim PresentValue As Double, counter4 As Short, GuessLoopConter As Short, oldrate As Double, CounterForVals As Short, Maxpos As Short
        Dim Gussirr As Double, i As Integer, currentrate As Short, counter1 As Short, counter2 As Short ' 'counters
        vals(0) = SP
        vals(PolTerm) = -MatAmt

        CounterForVals = 0
        Do While CounterForVals < 100
            CounterForVals = CounterForVals + 1
            If vals(CounterForVals) <> 0 Then Maxpos = CounterForVals
        Loop
        currentrate = 1
        oldrate = 0
        Gussirr = 1

        DoSave()
        Dim IrrText As String = ""

Calculationroutine:
        Do While currentrate = 1
            oldrate = oldrate + Gussirr
            PresentValue = 0
            GuessLoopConter = -1
            Do While GuessLoopConter < (Maxpos - 0)

                GuessLoopConter = GuessLoopConter + 1
                PresentValue = vals(GuessLoopConter) * (1 + oldrate / 100)
                vals(GuessLoopConter + 1) = vals(GuessLoopConter + 1) + PresentValue 'present value holds each loop's total
            Loop

            If vals(Maxpos) <> 0 Then
                If vals(Maxpos) >= 0 Then
                    oldrate = oldrate - Gussirr
                    Gussirr = Gussirr / 10
                    counter1 = counter1 + 1
                End If
                ' This uses the same six-overshoot limit as the 159 routines, giving a rate
                ' correct to below 0.00001 percent.
                If counter1 <= 5 Then
                    Call BringFromHeaven()
                    GoTo Calculationroutine
                Else
                    IrrText = Str(oldrate)
                    IRR = Mid(IrrText, 1, 6) & " %"
                    txtIRR.Text = IRR
                    CBirr.CheckState = CheckState.Checked
                    Exit Do
                End If
            Else
                IrrText = Str(oldrate)
                IRR = Mid(IrrText, 1, 6) & "%"
                txtIRR.Text = IRR
                CBirr.CheckState = CheckState.Checked
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Reads the inputs straight from the form with Val, which gives 0 for non-numeric text. There
    ''' is a single premium at year 0 and the maturity at PolTerm.
    ''' </summary>
    Private Sub CalIRR175()
        ReDim safeHeaven(101), vals(101)

        Dim PresentValue As Double, counter4 As Short, GuessLoopConter As Short, oldrate As Double, CounterForVals As Short, Maxpos As Short
        Dim Gussirr As Double, i As Integer, currentrate As Short, counter1 As Short, counter2 As Short ' 'counters
        Dim Prm As Double = Val(txtPrm.Text)
        Dim PolTerm As Integer = Val(ComboPolTerm.Text)
        Dim MatAmt As Double = Val(txtMatAmt.Text)
        ' With an empty maturity box nothing is computed, and txtIRR and CBirr keep their earlier
        ' state.
        If txtMatAmt.Text <> "" Then
            vals(0) = Prm
            vals(PolTerm) = -MatAmt
            ' Terms of 9, 12 and 15 add -15% of SA every third year before maturity. For example,
            ' term 12 and SA 100000 put -15000 at 3, 6 and 9. Any other term has no instalments.
            If PolTerm = 9 Then vals(3) = -0.15 * Val(txtSA.Text) : vals(9 - 3) = -0.15 * Val(txtSA.Text)
            If PolTerm = 12 Then vals(3) = -0.15 * Val(txtSA.Text) : vals(9 - 3) = -0.15 * Val(txtSA.Text) : vals(12 - 3) = -0.15 * Val(txtSA.Text)
            If PolTerm = 15 Then vals(3) = -0.15 * Val(txtSA.Text) : vals(9 - 3) = -0.15 * Val(txtSA.Text) : vals(12 - 3) = -0.15 * Val(txtSA.Text) : _
                                vals(15 - 3) = -0.15 * Val(txtSA.Text)

            CounterForVals = 0
            Do While CounterForVals < 100
                CounterForVals = CounterForVals + 1
                If vals(CounterForVals) <> 0 Then Maxpos = CounterForVals
            Loop
            currentrate = 1
            oldrate = 0
            Gussirr = 1

            DoSave()
            Dim IrrText As String = ""

Calculationroutine:
            Do While currentrate = 1
                oldrate = oldrate + Gussirr
                PresentValue = 0
                GuessLoopConter = -1
                Do While GuessLoopConter < (Maxpos - 0)
                    'loop until we get the last term in array

                    GuessLoopConter = GuessLoopConter + 1 'value increased for every array location
                    PresentValue = vals(GuessLoopConter) * (1 + oldrate / 100)
                    vals(GuessLoopConter + 1) = vals(GuessLoopConter + 1) + PresentValue 'present value holds each loop's total
                    'this is discount and add the next one



                Loop

                If vals(Maxpos) <> 0 Then
                    If vals(Maxpos) >= 0 Then
                        oldrate = oldrate - Gussirr
                        Gussirr = Gussirr / 10
                        counter1 = counter1 + 1
                    End If
                    If counter1 <= 5 Then
                        Call BringFromHeaven()
                        GoTo Calculationroutine
                    Else
                        IrrText = Str(oldrate)
                        IRR = Mid(IrrText, 1, 6) & " %"
                        txtIRR.Text = IRR
                        CBirr.CheckState = CheckState.Checked
                        Exit Do
                    End If
                Else
                    IrrText = Str(oldrate)
                    IRR = Mid(IrrText, 1, 6) & "%"
                    txtIRR.Text = IRR
                    CBirr.CheckState = CheckState.Checked
                    Exit Do
                End If
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Premiums run for PolTerm years, and the existing layout comment describes the benefits. vals
    ''' is sized 102 because MaxPos is usually 99 here.
    ''' </summary>
    Private Sub CalIRR178_R(ByVal PolTerm, ByVal AP, ByVal MatAmt, ByVal Pension, ByVal FinalMat, ByVal Entryage)
        ReDim safeHeaven(102), vals(102)

        Dim PresentValue As Double, counter4 As Short, GuessLoopConter As Short, oldrate As Double, CounterForVals As Short, Maxpos As Short
        Dim Gussirr As Double, i As Integer, currentrate As Short, counter1 As Short, counter2 As Short ' 'counters
        Dim GuessLP As Integer, PensionYear As Integer

        ' Layout: premiums for PolTerm years, MatAmt at PolTerm, a pension each year from
        ' PolTerm + 1 through 97, nothing at 98, and FinalMat at 99.
        For i = 0 To 100 : vals(i) = 0 : Next
        GuessLP = PolTerm - 1
        i = 0
        Do
            vals(i) = AP
            i = i + 1
        Loop While i <= GuessLP

        vals(PolTerm) = -MatAmt

        ' If PolTerm is 97 or more this loop does not run, and no pension is placed.
        For PensionYear = (PolTerm + 1) To 97 : vals(PensionYear) = -Pension : Next
        ' A nonzero FinalMat makes MaxPos 99, so the whole pension stream is compounded and index
        ' 100 takes the final spill-over write.
        vals(98 + 1) = -FinalMat

        CounterForVals = 0
        Do While CounterForVals < 100
            CounterForVals = CounterForVals + 1
            If vals(CounterForVals) <> 0 Then Maxpos = CounterForVals
        Loop
        currentrate = 1
        oldrate = 0
        Gussirr = 1

        DoSave()
        Dim IrrText As String = ""

Calculationroutine:
        Do While currentrate = 1

            oldrate = oldrate + Gussirr
            PresentValue = 0
            GuessLoopConter = -1
            Do While GuessLoopConter < (Maxpos - 0)

                GuessLoopConter = GuessLoopConter + 1
                PresentValue = vals(GuessLoopConter) * (1 + oldrate / 100)
                vals(GuessLoopConter + 1) = vals(GuessLoopConter + 1) + PresentValue
            Loop

            If vals(Maxpos) <> 0 Then
                If vals(Maxpos) >= 0 Then
                    oldrate = oldrate - Gussirr
                    Gussirr = Gussirr / 10
                    counter1 = counter1 + 1
                End If
                ' This routine allows seven overshoots against six elsewhere, so the step falls to
                ' 0.000001 before the result is reported.
                If counter1 <= 6 Then
                    Call BringFromHeaven()
                    GoTo Calculationroutine
                Else
                    IrrText = Str(oldrate)
                    IRR = Mid(IrrText, 1, 6) & " %"
                    ' IrrDouble holds the full rate, while IRR keeps only the six-character text.
                    IrrDouble = oldrate
                    CBirr.CheckState = CheckState.Checked
                    txtIRR.Text = IRR
                    Exit Do
                End If
            Else

                IrrText = Str(oldrate)
                IRR = Mid(IrrText, 1, 6) & "%"
                IrrDouble = oldrate
                CBirr.CheckState = CheckState.Checked
                txtIRR.Text = IRR
                Exit Do
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Premiums are paid for PPT years, while maturity and pensions still start from PolTerm.
    ''' </summary>
    Private Sub CalIRR178_R_LP(ByVal PolTerm, ByVal PPT, ByVal AP, ByVal MatAmt, ByVal Pension, ByVal FinalMat, ByVal Entryage)
        ReDim safeHeaven(102), vals(102)

        Dim PresentValue As Double, counter4 As Short, GuessLoopConter As Short, oldrate As Double, CounterForVals As Short, Maxpos As Short
        Dim Gussirr As Double, i As Integer, currentrate As Short, counter1 As Short, counter2 As Short ' 'counters
        Dim GuessLP As Integer, PensionYear As Integer

        For i = 0 To 100 : vals(i) = 0 : Next
        ' When PPT exceeds PolTerm, the later assignments at PolTerm and beyond replace those
        ' premium slots.
        GuessLP = PPT - 1
        i = 0
        Do
            vals(i) = AP
            i = i + 1
        Loop While i <= GuessLP

        vals(PolTerm) = -MatAmt

        For PensionYear = (PolTerm + 1) To 97 : vals(PensionYear) = -Pension : Next
        vals(98 + 1) = -FinalMat

        CounterForVals = 0
        Do While CounterForVals < 100
            CounterForVals = CounterForVals + 1
            If vals(CounterForVals) <> 0 Then Maxpos = CounterForVals
        Loop
        currentrate = 1
        oldrate = 0
        Gussirr = 1

        DoSave()
        Dim IrrText As String = ""

Calculationroutine:
        Do While currentrate = 1

            oldrate = oldrate + Gussirr
            PresentValue = 0
            GuessLoopConter = -1
            Do While GuessLoopConter < (Maxpos - 0)

                GuessLoopConter = GuessLoopConter + 1
                PresentValue = vals(GuessLoopConter) * (1 + oldrate / 100)
                vals(GuessLoopConter + 1) = vals(GuessLoopConter + 1) + PresentValue
            Loop

            If vals(Maxpos) <> 0 Then
                If vals(Maxpos) >= 0 Then
                    oldrate = oldrate - Gussirr
                    Gussirr = Gussirr / 10
                    counter1 = counter1 + 1
                End If
                ' This routine keeps the six-overshoot limit of the 159 routines, not the seven
                ' used by CalIRR178_R.
                If counter1 <= 5 Then
                    Call BringFromHeaven()
                    GoTo Calculationroutine
                Else
                    IrrText = Str(oldrate)
                    IRR = Mid(IrrText, 1, 6) & " %"
                    IrrDouble = oldrate
                    CBirr.CheckState = CheckState.Checked
                    txtIRR.Text = IRR
                    Exit Do
                End If
            Else

                IrrText = Str(oldrate)
                IRR = Mid(IrrText, 1, 6) & "%"
                IrrDouble = oldrate
                CBirr.CheckState = CheckState.Checked
                txtIRR.Text = IRR
                Exit Do
            End If
        Loop

    End Sub

End Class
