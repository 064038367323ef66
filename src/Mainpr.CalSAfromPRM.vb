' Works backwards from a premium typed on the form to the sum assured that produces it, for the
' chosen plan, policy term, paying term and payment mode. It reads its inputs from the form's
' controls and looks up one tabular rate into TPrate, which is not declared in this method. It
' then searches upward over sum assured in passes of 1,000,000, 500,000, 100,000 and finally
' 5,000, stepping back after each coarse pass so that the next, finer pass starts below the
' target. Every candidate is priced with the same formula: the rate less a mode percentage, less a
' per-thousand deduction set by the size of the amount, times the amount in thousands, divided by
' installments per year and rounded. The result goes back into txtSA and txtPrm before
' CalMaturityAmount is called; plan 91 is held at 1,000,000, and plan 165 is handed to
' calSAfromPRM165.
Imports System.Data.SQLite.SQLiteConnection
Imports System.Data.SQLite
Imports System.Math
Imports System.Management
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ComboPolTerm and ComboPPT must hold whole numbers, because CInt throws on text it cannot
    ''' convert. txtPrm is both the input and an output: it is read as the target here and
    ''' overwritten with the premium of the amount found.
    ''' </summary>
    Private Sub CalSAfromPRM()
        Dim PlanCode As String
        Dim PolicyTerm As Integer, PremiumPayingTerm As Integer, PaymentMode As String
        Dim Days As Integer, SumAssured As Double, Prm As Double, TargetPrm As Double
        ' Becomes True only for plan 91, when the 100,000 pass ends above 1,000,000. The fine pass
        ' is then skipped and the loop at the end of the method prices exactly 1,000,000.
        Dim AnnualAdj As Boolean = False
        ' Marks that the plan 91 cap inside the fine pass has already written the results, so the
        ' normal write after that loop is skipped.
        Dim SearchFlag As Boolean = False

        ' Plan 165 skips the whole search below and uses its own routine.
        If txtPlanCode.Text <> "165" Then
            PlanCode = txtPlanCode.Text
            PolicyTerm = CInt(Me.ComboPolTerm.Text)
            PremiumPayingTerm = CInt(Me.ComboPPT.Text)
            PaymentMode = Me.ComboMode.Text
            Days = 0
            SumAssured = 0
            ' Val takes only the leading numeric part of the text, so "2500 yearly" gives 2500 and
            ' empty text gives 0.
            TargetPrm = Val(txtPrm.Text)
            Prm = 0
            ' These plans start the search from 45,000 and take the age from txtNBD. Each pass
            ' adds whole steps to this base, so every candidate is 45,000 plus a multiple of
            ' 5,000. For example, the first candidate is 1,045,000.
            If PlanCode = "14" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "103" Then
                SumAssured = 45000
                ' Math.Round rounds halves to the even neighbour, so 30.5 gives 30 and 31.5 gives
                ' 32 before the value is stored in an Integer.
                Days = Math.Round(Val(txtNBD.Text))
            End If
            ' Plan 89 starts from the same 45,000 but takes the age from txtEntryAge instead of
            ' txtNBD.
            If PlanCode = "89" Then
                SumAssured = 45000
                Days = Math.Round(Val(txtEntryAge.Text))
            End If
            ' Plan 814 starts from 95,000, so its candidates are 95,000 plus multiples of 5,000.
            If PlanCode = "814" Then
                SumAssured = 95000
                Days = Math.Round(Val(txtNBD.Text))
            End If

            ' The rate is looked up once by term, paying term and age, and reused for every
            ' candidate amount below.
            TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, PolicyTerm, PremiumPayingTerm, Days)
            ' First pass. The test comes before the body and Prm starts at 0, so the body runs
            ' only when the target is above 0. The loop stops at the first amount whose premium
            ' reaches the target.
            Do While Prm < TargetPrm
                SumAssured = SumAssured + 1000000
                ' Installments per year, taken from the first letter of the mode: Y and S give 1,
                ' H gives 2, Q gives 4 and M gives 12. Any other letter leaves 0.
                Dim MF As Integer = 0
                If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                    MF = 1
                Else
                    If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                        MF = 1
                    Else
                        If Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                            MF = 2
                        Else
                            If Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                                MF = 4
                            Else
                                If Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                                    MF = 12
                                End If
                            End If
                        End If
                    End If
                End If
                ' A percentage taken off the rate, and only for the plans listed. Yearly gives 3
                ' (2 for plan 814) and half-yearly gives 1.5 (1 for plan 814). Mode text starting
                ' with "Mon" gives -5, which raises the rate by 5%. Every other mode gives 0.
                Dim BONUS As Double = 0
                If PlanCode = "814" Or PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "89" Or PlanCode = "103" Then
                    If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                        If PlanCode = "814" Then
                            BONUS = 2
                        Else
                            BONUS = 3
                        End If
                    Else
                        ' Every mode other than Y reaches this branch. Only text beginning with
                        ' "Mon" gets -5, so a mode whose text starts with M but not with "Mon"
                        ' gets 0.
                        If Not Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                            If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                                BONUS = -5
                            Else
                                BONUS = 0
                            End If
                        Else
                            If PlanCode = "814" Then
                                BONUS = 1
                            Else
                                BONUS = 1.5
                            End If
                        End If
                    End If
                End If
                ' Per-thousand deduction by size: below 55,000 gives 0, 55,000 to 100,000 gives 1,
                ' and anything above gives 2. All candidates in this first pass are at least
                ' 1,000,000, so outside plan 814 the value here is always 2.
                Dim DRate As Double = 0
                If SumAssured >= 55000 Then
                    If SumAssured >= 55000 And SumAssured <= 100000 Then
                        DRate = 1
                    Else
                        DRate = 2
                    End If
                Else
                    DRate = 0
                End If
                ' Plan 814 replaces the general bands. Below 200,000 it gets 0, 200,000 to 495,000
                ' gets 2, and every amount above 495,000 gets 3.
                If PlanCode = "814" Then
                    If SumAssured >= 200000 Then
                        If SumAssured >= 200000 And SumAssured <= 495000 Then
                            DRate = 2
                        Else
                            DRate = 3
                        End If
                    Else
                        DRate = 0
                    End If
                End If
                ' Mode S drops the size deduction entirely, and this also overrides the plan 814
                ' bands set just above.
                If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                    DRate = 0
                End If
                ' Worked example for plan 14, yearly, TPrate 40, amount 1,045,000: BONUS is 3 and
                ' DRate is 2, so (40 - 1.2 - 2) × 1,045 = 38,456, and MF 1 leaves it at 38,456.
                ' Quarterly gives BONUS 0, so (40 - 2) × 1,045 = 39,710, and 39,710 / 4 = 9,927.5,
                ' which rounds to 9,928.
                Prm = (TPrate - (TPrate * BONUS) / 100 - DRate) * SumAssured / 1000
                Prm = Math.Round(Prm / MF)
            Loop
            ' Undoes the last step, returning to the last amount priced below the target, or to
            ' the starting base if the first pass ran only once.
            SumAssured = SumAssured - 1000000
            Prm = 0
            ' Second pass. The test is at the end, so the body runs at least once. Two 500,000
            ' steps bring the amount back to where the first pass stopped, which gives the same
            ' premium and already met the target. So this pass ends after at most two candidates.
            Do
                SumAssured = SumAssured + 500000
                Dim MF As Integer = 0
                If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                    MF = 1
                Else
                    If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                        MF = 1
                    Else
                        If Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                            MF = 2
                        Else
                            If Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                                MF = 4
                            Else
                                If Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                                    MF = 12
                                End If
                            End If
                        End If
                    End If
                End If
                Dim BONUS As Double = 0
                If PlanCode = "814" Or PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "89" Or PlanCode = "103" Then
                    If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                        If PlanCode = "814" Then
                            BONUS = 2
                        Else
                            BONUS = 3
                        End If
                    Else
                        If Not Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                            If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                                BONUS = -5
                            Else
                                BONUS = 0
                            End If
                        Else
                            If PlanCode = "814" Then
                                BONUS = 1
                            Else
                                BONUS = 1.5
                            End If
                        End If
                    End If
                End If
                Dim DRate As Double = 0
                If SumAssured >= 55000 Then
                    If SumAssured >= 55000 And SumAssured <= 100000 Then
                        DRate = 1
                    Else
                        DRate = 2
                    End If
                Else
                    DRate = 0
                End If
                If PlanCode = "814" Then
                    If SumAssured >= 200000 Then
                        If SumAssured >= 200000 And SumAssured <= 495000 Then
                            DRate = 2
                        Else
                            DRate = 3
                        End If
                    Else
                        DRate = 0
                    End If
                End If
                If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                    DRate = 0
                End If
                Prm = (TPrate - (TPrate * BONUS) / 100 - DRate) * SumAssured / 1000
                Prm = Math.Round(Prm / MF)
            Loop While Prm < TargetPrm
            SumAssured = SumAssured - 500000
            Prm = 0
            ' Third pass, refined the same way. Five 100,000 steps return to the amount the second
            ' pass stopped at, so it prices at most five candidates.
            Do
                SumAssured = SumAssured + 100000
                Dim MF As Integer = 0
                If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                    MF = 1
                Else
                    If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                        MF = 1
                    Else
                        If Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                            MF = 2
                        Else
                            If Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                                MF = 4
                            Else
                                If Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                                    MF = 12
                                End If
                            End If
                        End If
                    End If
                End If
                Dim BONUS As Double = 0
                If PlanCode = "814" Or PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "89" Or PlanCode = "103" Then
                    If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                        If PlanCode = "814" Then
                            BONUS = 2
                        Else
                            BONUS = 3
                        End If
                    Else
                        If Not Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                            If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                                BONUS = -5
                            Else
                                BONUS = 0
                            End If
                        Else
                            If PlanCode = "814" Then
                                BONUS = 1
                            Else
                                BONUS = 1.5
                            End If
                        End If
                    End If
                End If
                Dim DRate As Double = 0
                If SumAssured >= 55000 Then
                    If SumAssured >= 55000 And SumAssured <= 100000 Then
                        DRate = 1
                    Else
                        DRate = 2
                    End If
                Else
                    DRate = 0
                End If
                If PlanCode = "814" Then
                    If SumAssured >= 200000 Then
                        If SumAssured >= 200000 And SumAssured <= 495000 Then
                            DRate = 2
                        Else
                            DRate = 3
                        End If
                    Else
                        DRate = 0
                    End If
                End If
                If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                    DRate = 0
                End If
                Prm = (TPrate - (TPrate * BONUS) / 100 - DRate) * SumAssured / 1000
                Prm = Math.Round(Prm / MF)
            Loop While Prm < TargetPrm
            ' Steps back once more, so the fine pass starts below the target.
            SumAssured = SumAssured - 100000
            Prm = 0
            ' Example: if the amount after stepping back is 1,145,000, AnnualAdj becomes True, the
            ' 5,000 pass is skipped, and the final loop prices 1,000,000 instead.
            If PlanCode = "91" Then
                AnnualAdj = SumAssured > 1000000
            End If
            If AnnualAdj = False Then
                ' Fine pass in 5,000 steps, priced at most twenty times for the same reason as the
                ' earlier passes. There is no step back afterwards, so the result is the first
                ' amount on this grid whose premium reaches the target.
                Do While Prm < TargetPrm

                    SumAssured = SumAssured + 5000

                    ' For plan 91, once a step crosses 1,000,000 the amount is held at exactly
                    ' 1,000,000. It is priced and written here, and the search ends.
                    If PlanCode = "91" Then
                        If SumAssured > 1000000 Then
                            SumAssured = 1000000
                            ' This repeats the main premium formula at the capped amount. Its mode
                            ' table has no S entry, and the S override of the size deduction is
                            ' not applied below.
                            Dim MF1 As Integer = 0
                            If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                                MF1 = 1
                            Else
                                If Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                                    MF1 = 2
                                Else
                                    If Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                                        MF1 = 4
                                    Else
                                        If Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                                            MF1 = 12
                                        End If
                                    End If
                                End If
                            End If

                            Dim BONUS1 As Double = 0
                            If PlanCode = "814" Or PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "89" Or PlanCode = "103" Then
                                If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                                    If PlanCode = "814" Then
                                        BONUS1 = 2
                                    Else
                                        BONUS1 = 3
                                    End If
                                Else
                                    If Not Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                                        If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                                            BONUS1 = -5
                                        Else
                                            BONUS1 = 0
                                        End If
                                    Else
                                        If PlanCode = "814" Then
                                            BONUS1 = 1
                                        Else
                                            BONUS1 = 1.5
                                        End If
                                    End If
                                End If
                            End If
                            Dim DRate1 As Double = 0
                            If SumAssured >= 55000 Then
                                If SumAssured >= 55000 And SumAssured <= 100000 Then
                                    DRate1 = 1
                                Else
                                    DRate1 = 2
                                End If
                            Else
                                DRate1 = 0
                            End If
                            If PlanCode = "814" Then
                                If SumAssured >= 200000 Then
                                    If SumAssured >= 200000 And SumAssured <= 495000 Then
                                        DRate1 = 2
                                    Else
                                        DRate1 = 3
                                    End If
                                Else
                                    DRate1 = 0
                                End If
                            End If
                            Prm = (TPrate - (TPrate * BONUS1) / 100 - DRate1) * SumAssured / 1000
                            Prm = Math.Round(Prm / MF1)
                            ' The capped amount and its premium go straight to the form, followed
                            ' by CalMaturityAmount, because the loop is left before the normal
                            ' write further down.
                            txtSA.Text = CStr(SumAssured)
                            txtPrm.Text = CStr(Prm)
                            CalMaturityAmount()
                            SearchFlag = True
                        End If
                    End If
                    ' Leaves before the regular pricing below, so the capped premium is not
                    ' overwritten by a price for the uncapped amount.
                    If SearchFlag = True Then Exit Do
                    Dim MF As Integer = 0
                    If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                        MF = 1
                    Else
                        If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                            MF = 1
                        Else
                            If Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                                MF = 2
                            Else
                                If Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                                    MF = 4
                                Else
                                    If Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                                        MF = 12
                                    End If
                                End If
                            End If
                        End If
                    End If
                    Dim BONUS As Double = 0
                    If PlanCode = "814" Or PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "89" Or PlanCode = "103" Then
                        If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                            If PlanCode = "814" Then
                                BONUS = 2
                            Else
                                BONUS = 3
                            End If
                        Else
                            If Not Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                                If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                                    BONUS = -5
                                Else
                                    BONUS = 0
                                End If
                            Else
                                If PlanCode = "814" Then
                                    BONUS = 1
                                Else
                                    BONUS = 1.5
                                End If
                            End If
                        End If
                    End If
                    Dim DRate As Double = 0
                    If SumAssured >= 55000 Then
                        If SumAssured >= 55000 And SumAssured <= 100000 Then
                            DRate = 1
                        Else
                            DRate = 2
                        End If
                    Else
                        DRate = 0
                    End If
                    If PlanCode = "814" Then
                        If SumAssured >= 200000 Then
                            If SumAssured >= 200000 And SumAssured <= 495000 Then
                                DRate = 2
                            Else
                                DRate = 3
                            End If
                        Else
                            DRate = 0
                        End If
                    End If
                    If Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                        DRate = 0
                    End If
                    Prm = (TPrate - (TPrate * BONUS) / 100 - DRate) * SumAssured / 1000
                    Prm = Math.Round(Prm / MF)
                Loop
                ' Normal output: the amount on which the fine pass stopped and its premium, then
                ' the maturity calculation.
                If SearchFlag = False Then
                    txtSA.Text = CStr(SumAssured)
                    txtPrm.Text = CStr(Prm)
                    CalMaturityAmount()
                End If
            End If
        Else
            ' AnnualAdj stays False on this path, so the closing loop below does not run for plan
            ' 165.
            Call calSAfromPRM165()
        End If

        ' The test comes before the body, so this runs only when AnnualAdj was set for plan 91.
        ' The body clears AnnualAdj, so it runs exactly once.
        Do Until AnnualAdj = False
            AnnualAdj = False
            ' The amount is fixed at 1,000,000 rather than searched, so the premium shown may
            ' differ from the one typed.
            SumAssured = 1000000
            ' Same installment table as the plan 91 cap in the fine pass, also without an S entry.
            Dim MF2 As Integer = 0
            If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                MF2 = 1
            Else
                If Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                    MF2 = 2
                Else
                    If Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                        MF2 = 4
                    Else
                        If Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                            MF2 = 12
                        End If
                    End If
                End If
            End If
            Dim BONUS As Double = 0
            If PlanCode = "814" Or PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "89" Or PlanCode = "103" Then
                If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                    If PlanCode = "814" Then
                        BONUS = 2
                    Else
                        BONUS = 3
                    End If
                Else
                    If Not Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                        If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                            BONUS = -5
                        Else
                            BONUS = 0
                        End If
                    Else
                        If PlanCode = "814" Then
                            BONUS = 1
                        Else
                            BONUS = 1.5
                        End If
                    End If
                End If
            End If
            Dim DRate As Double = 0
            ' At 1,000,000 this branch gives 2. The plan 814 bands below cannot apply here,
            ' because only plan 91 reaches this loop.
            If SumAssured >= 55000 Then
                If SumAssured >= 55000 And SumAssured <= 100000 Then
                    DRate = 1
                Else
                    DRate = 2
                End If
            Else
                DRate = 0
            End If
            If PlanCode = "814" Then
                If SumAssured >= 200000 Then
                    If SumAssured >= 200000 And SumAssured <= 495000 Then
                        DRate = 2
                    Else
                        DRate = 3
                    End If
                Else
                    DRate = 0
                End If
            End If
            ' Worked example for plan 91, half-yearly, TPrate 40: BONUS is 1.5 and DRate is 2, so
            ' (40 - 0.6 - 2) × 1,000 = 37,400, and 37,400 / 2 = 18,700.
            Prm = (TPrate - (TPrate * BONUS) / 100 - DRate) * SumAssured / 1000
            Prm = Math.Round(Prm / MF2)
            txtSA.Text = CStr(SumAssured)
            txtPrm.Text = CStr(Prm)
            CalMaturityAmount()
        Loop
        SearchFlag = False

    End Sub
End Class
