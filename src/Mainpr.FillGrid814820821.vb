' Works out premiums for a base plan and up to four riders, and writes them into the D1 grid with
' one row per cover: row 0 is the base plan and rows 1 to 4 are riders. Column 0 holds each row's
' tick and column 2 its sum assured. Columns 3 to 7 hold premiums split into 1, 2, 4, 12 and 12
' installments, and column 8 holds single premiums. Rates come from TPRateTables.TPratesNew and
' from the form-level TRiderRate, cirRATE and PWBRate, which are read after caltermriderRate,
' calcirRate and calPWBRate are called. Row 4 is filled last because its premiums are a percentage
' of rows 0 to 2, and dototals runs again after each row is written.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail


Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads plan code, term, premium paying term, mode, age and sum assured from the form, then
    ''' fills the base row and each rider row in turn. For every rider, the eligibility checks run
    ''' before its premium math, and a failed check zeroes that row's amount and premium cells.
    ''' </summary>
    Private Sub FillGrid814820821()
        ' Row 0 is always ticked. Its sum assured cell takes the text exactly as typed, while
        ' every calculation below uses Val of the same text.
        D1(0, 0).Value = True
        D1(2, 0).Value = txtSA.Text

        Dim PPT, PolTerm, AGE As Integer
        Dim Plancode, Mode As String
        Dim SA As Double
        Dim TotPrmA, PrmA As Double

        Plancode = txtPlanCode.Text
        ' Val reads the leading number of the combo text, giving 0 when it is empty or not
        ' numeric.
        PolTerm = CInt(Val(ComboPolTerm.Text))
        PPT = CInt(Val(ComboPPT.Text))
        Mode = ComboMode.Text
        AGE = 0
        ' Empty or non-numeric text gives SA = 0, which makes every premium derived from it 0.
        SA = Val(txtSA.Text)

        PrmA = 0.0
        ' Math.Round on a Double rounds halves to even, so an age text of 30.5 gives 30 and 31.5
        ' gives 32; the result is then stored as an Integer.
        AGE = Math.Round(Val(txtNBD.Text))

        ' The rate is per 1000 of sum assured, since the formulas below divide by 1000. It is kept
        ' in the form-level TPrate rather than a local.
        TPrate = TPrates.TPRateTables.TPratesNew(Plancode, PolTerm, PPT, AGE)
        Dim OPRate As Double

        Dim EntriesNo As Integer
        Dim Rate As Double
        EntriesNo = 0
        Rate = 0.0
        OPRate = 0.0

        ' The rebate per 1000 of sum assured is 0 in Single mode or below 200000. It is 2 from
        ' 200000 to 495000, and 3 above.
        If Mode = "Single" Then
            ' Here the mode must equal the text Single exactly, whereas the rider checks below
            ' only test whether the mode text starts with S.
            OPRate = 0.0
        ElseIf SA >= 200000 Then
            If SA >= 200000 And SA <= 495000 Then
                OPRate = 2
            Else
                OPRate = 3
            End If
        Else
            OPRate = 0
        End If
        ' All five blocks use the same formula. The annual premium is TPrate, less Rate percent of
        ' itself, less OPRate, times SA / 1000, plus the age extra; it is then divided by
        ' EntriesNo installments. Rate values of 2, 1, 0, 0 and -5 give a 2 and a 1 percent
        ' reduction for columns 3 and 4 and a 5 percent increase for column 7.
        EntriesNo = 1
        Rate = 2
        ' Example with TPrate 50, SA 300000 and OPRate 2: (50 - 1 - 2) * 300000 / 1000 = 14100,
        ' which goes into column 3 as one installment.
        PrmA = ((TPrate - (TPrate * Rate / 100) - OPRate) * SA) / 1000
        ' The age extra is per 1000 of sum assured and is added after the Rate adjustment and the
        ' rebate, so neither of them reduces it. A blank or non-numeric rate adds nothing. For
        ' example, a rate of 1.5 on SA 300000 adds 450 a year before the split.
        If CBageExtraPrm.Checked = True Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    PrmA = (PrmA + (SA * Val(txtAgeExtraRate.Text) / 1000))
                End If
            End If
        End If
        ' Rounding happens once, after the installment split, and gives a whole amount.
        PrmA = Math.Round(PrmA / EntriesNo)
        D1(3, 0).Value = PrmA


        EntriesNo = 2
        Rate = 1
        ' Same example: (50 - 0.5 - 2) * 300 = 14250, and dividing by 2 gives 7125 in column 4.
        PrmA = ((TPrate - (TPrate * Rate / 100) - OPRate) * SA) / 1000
        If CBageExtraPrm.Checked = True Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    PrmA = (PrmA + (SA * Val(txtAgeExtraRate.Text) / 1000))
                End If
            End If
        End If
        PrmA = Math.Round(PrmA / EntriesNo)
        D1(4, 0).Value = PrmA

        EntriesNo = 4
        Rate = 0
        ' Same example: (50 - 0 - 2) * 300 = 14400, and dividing by 4 gives 3600 in column 5.
        PrmA = ((TPrate - (TPrate * Rate / 100) - OPRate) * SA) / 1000
        If CBageExtraPrm.Checked = True Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    PrmA = (PrmA + (SA * Val(txtAgeExtraRate.Text) / 1000))
                End If
            End If
        End If
        PrmA = Math.Round(PrmA / EntriesNo)
        D1(5, 0).Value = PrmA

        EntriesNo = 12
        Rate = 0
        ' This is the same annual figure as column 5, split 12 ways: 14400 / 12 = 1200.
        PrmA = ((TPrate - (TPrate * Rate / 100) - OPRate) * SA) / 1000
        If CBageExtraPrm.Checked = True Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    PrmA = (PrmA + (SA * Val(txtAgeExtraRate.Text) / 1000))
                End If
            End If
        End If
        PrmA = Math.Round(PrmA / EntriesNo)
        D1(6, 0).Value = PrmA

        EntriesNo = 12
        Rate = -5
        ' Rate -5 adds 5 percent: (50 + 2.5 - 2) * 300 = 15150, and 15150 / 12 = 1262.5, which
        ' Math.Round takes to the even 1262.
        PrmA = ((TPrate - (TPrate * Rate / 100) - OPRate) * SA) / 1000
        If CBageExtraPrm.Checked = True Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    PrmA = (PrmA + (SA * Val(txtAgeExtraRate.Text) / 1000))
                End If
            End If
        End If
        PrmA = Math.Round(PrmA / EntriesNo)
        D1(7, 0).Value = PrmA


        ' Totals are refreshed once the base row is complete and before any rider row is touched.
        Call dototals()

        ''----------------FILL R-IR---------------------''
        ' See term Rider
        D1(2, 1).Value = 0
        ' Plan 48 in any mode starting with S loses the row 1 tick, and the first check below then
        ' clears that row.
        If txtPlanCode.Text = "48" Or txtPlanCode.Text = "048" Then
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                D1(0, 1).Value = False
            End If

        End If

        TotPrmA = D1(2, 1).Value
        ' An age under 18 in either age field unticks row 1. The tick is the first thing the
        ' branch below tests.
        If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then
            D1(0, 1).Value = False
        End If
        ' Plans 91 and 091 skip all rider pricing and go to the final Else.
        If txtPlanCode.Text <> "91" And txtPlanCode.Text <> "091" Then
            ' Each failing condition clears row 1's amount and premium columns 2 to 7. Only the
            ' unticked case removes the tick; the mode and age checks leave it set.
            If D1(0, 1).Value = False Then
                TotPrmA = 0.0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            ElseIf Mid(Mode, 1, 1) = "S" Then
                TotPrmA = 0.0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then
                TotPrmA = 0.0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                TotPrmA = 0.0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            Else

                ' The rider's sum assured is the base SA capped at 5000000. Its premium per 1000
                ' is 1 for plan 814, 1.2 for 820 and 1.15 for 821, split over 1, 2, 4, 12 and 12
                ' installments with no percentage adjustment, so columns 6 and 7 always match. Any
                ' other plan code writes nothing here.
                If D1(0, 1).Value = True Then
                    ' A DBNull amount cell is set to 0 first so that Val can read it.
                    If IsDBNull(D1(2, 1).Value) Then D1(2, 1).Value = 0
                    If Val(D1(2, 1).Value) = 0 Then
                        TotPrmA = Val(txtSA.Text)
                        If TotPrmA > 5000000 Then TotPrmA = 5000000
                        If Plancode = "814" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.001)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.001) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.001) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.001) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.001) / 12)
                            Call dototals()
                        ElseIf Plancode = "820" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.0012)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.0012) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.0012) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.0012) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.0012) / 12)
                            Call dototals()
                        ElseIf Plancode = "821" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.00115)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.00115) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.00115) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.00115) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.00115) / 12)
                            Call dototals()
                        End If
                    ElseIf Val(D1(2, 1).Value) >= Val(txtSA.Text) Then
                        TotPrmA = Val(txtSA.Text)
                        If TotPrmA > 5000000 Then TotPrmA = 5000000
                        If Plancode = "814" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.001)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.001) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.001) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.001) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.001) / 12)
                            Call dototals()
                        ElseIf Plancode = "820" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.0012)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.0012) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.0012) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.0012) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.0012) / 12)
                            Call dototals()
                        ElseIf Plancode = "821" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.00115)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.00115) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.00115) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.00115) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.00115) / 12)
                            Call dototals()
                        End If
                    ElseIf Val(D1(2, 1).Value) > 0 And Val(D1(2, 1).Value) < Val(txtSA.Text) Then
                        TotPrmA = Val(D1(2, 1).Value)
                        If TotPrmA > 5000000 Then TotPrmA = 5000000
                        If TotPrmA < 25000 Then TotPrmA = 0.0
                        If TotPrmA Mod 5000 > 0 Then TotPrmA = TotPrmA - (TotPrmA Mod 5000)
                        If Plancode = "814" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.001)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.001) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.001) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.001) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.001) / 12)
                            Call dototals()
                        ElseIf Plancode = "820" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.0012)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.0012) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.0012) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.0012) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.0012) / 12)
                            Call dototals()
                        ElseIf Plancode = "821" Then
                            D1(2, 1).Value = TotPrmA
                            D1(3, 1).Value = Math.Round(TotPrmA * 0.00115)
                            D1(4, 1).Value = Math.Round((TotPrmA * 0.00115) / 2)
                            D1(5, 1).Value = Math.Round((TotPrmA * 0.00115) / 4)
                            D1(6, 1).Value = Math.Round((TotPrmA * 0.00115) / 12)
                            D1(7, 1).Value = Math.Round((TotPrmA * 0.00115) / 12)
                            Call dototals()
                        End If
                    End If
                End If
            End If
            ' See WOP Rider
            If Plancode = "103" Then
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0
                Call dototals()
            ElseIf Plancode = "089" Or Plancode = "89" Then
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0

            ElseIf Plancode <> "091" And Plancode <> "91" Then
                Dim TLAmount As Double
                TLAmount = D1(2, 1).Value
                ' Row 2 is cleared, including the single premium column 8, when it is unticked,
                ' when txtNBD is under 18 or txtLBD is over 60, or when SA is below 100000. The
                ' last two cases also untick it.
                If D1(0, 2).Value = False Then
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    TLAmount = 0.0
                    Call dototals()
                ElseIf Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) > 60 Then
                    D1(0, 2).Value = False
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    TLAmount = 0.0
                    Call dototals()

                ElseIf Val(txtSA.Text) < 100000 Then
                    D1(0, 2).Value = False
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    TLAmount = 0.0
                    Call dototals()
                Else

                    ' For plans 133, 88 and 088 the Else below unticks and clears row 2. For every
                    ' other plan, caltermriderRate is called first, and its result is read from
                    ' TRiderRate in the premium formulas.
                    If Plancode <> "133" And Plancode <> "88" And
                       Plancode <> "088" And Plancode <> "91" And
                       Plancode <> "091" Then
                        ' For TLQC 5,10,15,20,25,30,35 Years
                        Call caltermriderRate()
                        If Plancode = "91" Or Plancode = "091" Or Plancode = "88" _
                            Or Plancode = "088" Or Plancode = "133" Then
                            TLAmount = 0.0
                            D1(0, 2).Value = False
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            Call dototals()
                        ElseIf D1(0, 2).Value = False Then
                            TLAmount = 0.0
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            D1(8, 2).Value = 0
                            Call dototals()
                        ElseIf Val(txtSA.Text) < 100000 Then
                            TLAmount = 0.0
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            Call dototals()
                        ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then
                            TLAmount = 0.0
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            Call dototals()

                        ElseIf Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Then
                            TLAmount = 0.0
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            Call dototals()

                        ElseIf Mid(ComboMode.Text, 1, 1) = "S" And Val(ComboPolTerm.Text) >= 5 And Val(ComboPolTerm.Text) <= 35 Then
                            If D1(0, 2).Value = True Then
                                If IsDBNull(D1(2, 2).Value) Then D1(2, 2).Value = 0
                                ' An amount of 0, or one at least equal to SA, means cover equal
                                ' to SA, capped at 2500000 and cut down to a multiple of 25000. So
                                ' SA 330000 gives 325000 (330000 Mod 25000 is 5000), and with
                                ' TRiderRate 4 the single premium is 325000 * 4 / 1000 = 1300.
                                If Val(D1(2, 2).Value) = 0 Then
                                    TLAmount = Val(txtSA.Text)
                                    If TLAmount > 2500000 Then TLAmount = 2500000
                                    TLAmount = TLAmount - TLAmount Mod 25000
                                    D1(2, 2).Value = TLAmount
                                    D1(8, 2).Value = Math.Round(TLAmount * TRiderRate / 1000)
                                ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                    TLAmount = Val(txtSA.Text)
                                    If TLAmount > 2500000 Then TLAmount = 2500000
                                    TLAmount = TLAmount - TLAmount Mod 25000
                                    D1(2, 2).Value = TLAmount
                                    D1(8, 2).Value = Math.Round(TLAmount * TRiderRate / 1000)
                                ElseIf Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) < Val(txtSA.Text) Then
                                    TLAmount = Val(D1(2, 2).Value)
                                    If TLAmount > 2500000 Then TLAmount = 2500000
                                    If TLAmount < 100000 Then TLAmount = 0.0
                                    TLAmount = TLAmount - TLAmount Mod 25000
                                    D1(2, 2).Value = TLAmount
                                    D1(8, 2).Value = Math.Round(TLAmount * TRiderRate / 1000)
                                End If

                            End If

                        Else
                            ' Other modes need the tick and a term of 10 to 35; outside that range
                            ' the row keeps whatever it held. The annual premium, amount *
                            ' TRiderRate / 1000, is split over 1, 2, 4, 12 and 12 installments
                            ' with no percentage adjustment.
                            If D1(0, 2).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then
                                If IsDBNull(D1(2, 2).Value) Then D1(2, 2).Value = 0
                                If Val(D1(2, 2).Value) = 0 Then
                                    TLAmount = Val(txtSA.Text)
                                    If TLAmount > 2500000 Then TLAmount = 2500000
                                    TLAmount = TLAmount - TLAmount Mod 25000
                                    D1(2, 2).Value = TLAmount
                                    D1(3, 2).Value = Math.Round(TLAmount * TRiderRate / 1000)
                                    D1(4, 2).Value = Math.Round(TLAmount * TRiderRate / 2000)
                                    D1(5, 2).Value = Math.Round(TLAmount * TRiderRate / 4000)
                                    ' Example: 325000 at TRiderRate 4 is 1300 a year, giving 1300,
                                    ' 650, 325, 108 and 108 (1300 / 12 = 108.33).
                                    D1(6, 2).Value = Math.Round(TLAmount * TRiderRate / 12000)
                                    D1(7, 2).Value = Math.Round(TLAmount * TRiderRate / 12000)
                                    Call dototals()


                                ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                    TLAmount = Val(txtSA.Text)
                                    If TLAmount > 2500000 Then TLAmount = 2500000
                                    TLAmount = TLAmount - TLAmount Mod 25000
                                    D1(2, 2).Value = TLAmount
                                    D1(3, 2).Value = Math.Round(TLAmount * TRiderRate / 1000)
                                    D1(4, 2).Value = Math.Round(TLAmount * TRiderRate / 2000)
                                    D1(5, 2).Value = Math.Round(TLAmount * TRiderRate / 4000)
                                    D1(6, 2).Value = Math.Round(TLAmount * TRiderRate / 12000)
                                    D1(7, 2).Value = Math.Round(TLAmount * TRiderRate / 12000)

                                    Call dototals()


                                ElseIf Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) <= Val(txtSA.Text) Then
                                    TLAmount = Val(D1(2, 2).Value)
                                    If TLAmount > 2500000 Then TLAmount = 2500000
                                    If TLAmount < 100000 Then TLAmount = 0.0
                                    TLAmount = TLAmount - TLAmount Mod 25000
                                    D1(2, 2).Value = TLAmount
                                    D1(3, 2).Value = Math.Round(TLAmount * TRiderRate / 1000)
                                    D1(4, 2).Value = Math.Round(TLAmount * TRiderRate / 2000)
                                    D1(5, 2).Value = Math.Round(TLAmount * TRiderRate / 4000)
                                    D1(6, 2).Value = Math.Round(TLAmount * TRiderRate / 12000)
                                    D1(7, 2).Value = Math.Round(TLAmount * TRiderRate / 12000)


                                    Call dototals()


                                End If
                            End If
                        End If
                    Else
                        D1(0, 2).Value = False
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        TLAmount = 0.0
                        Call dototals()
                    End If

                End If

                Dim fqc As Double

                ' An age under 18 in either age field unticks row 3 before calcirRate runs. Its
                ' result is read from cirRATE below.
                If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then
                    D1(0, 3).Value = False
                End If
                calcirRate()
                ' See Int Rider
                fqc = D1(2, 3).Value
                If Plancode = "91" Or Plancode = "091" Then
                    fqc = 0.0
                    D1(0, 3).Value = False

                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    Call dototals()
                ElseIf D1(0, 3).Value = False Then
                    fqc = 0.0
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    D1(8, 3).Value = 0
                    Call dototals()
                ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Then
                    fqc = 0.0
                    D1(0, 3).Value = False
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    Call dototals()


                ElseIf Mid(ComboMode.Text, 1, 1) = "S" And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then
                    If D1(0, 3).Value = True Then
                        If IsDBNull(D1(2, 3).Value) Then D1(2, 3).Value = 0
                        If Val(D1(2, 3).Value) = 0 Then
                            fqc = Val(txtSA.Text)
                            If fqc > 500000 Then fqc = 500000
                            fqc = fqc - fqc Mod 10000
                            D1(2, 3).Value = fqc
                            ' OPRate is reused here as a rebate on cirRATE: 0.25 for cover from
                            ' 100000 to 199999 and 0.5 from 200000 up. For cover under 100000 it
                            ' keeps the value set for the base plan.
                            If fqc > 99999 And fqc < 200000 Then
                                OPRate = 0.25
                            ElseIf fqc > 199999 Then
                                OPRate = 0.5
                            End If
                            ' The rebate is subtracted from the form-level cirRATE itself, not
                            ' from a local copy. Example: cover 250000 and cirRATE 6 give a rate
                            ' of 5.5 and a single premium of 250000 * 5.5 / 1000 = 1375.
                            cirRATE -= OPRate
                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Math.Round((fqc * cirRATE) / 1000)
                        ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then
                            fqc = Val(txtSA.Text)
                            If fqc > 500000 Then fqc = 500000
                            fqc = fqc - fqc Mod 10000
                            D1(2, 3).Value = fqc
                            If fqc > 99999 And fqc < 200000 Then
                                OPRate = 0.25
                            ElseIf fqc > 199999 Then
                                OPRate = 0.5
                            End If
                            cirRATE -= OPRate
                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Math.Round((fqc * cirRATE) / 1000)
                        ElseIf Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text) Then
                            ' A typed amount below SA is kept, but it becomes 0 if under 100000,
                            ' before being cut down to a multiple of 10000.
                            fqc = Val(D1(2, 3).Value)
                            If fqc > 500000 Then fqc = 500000
                            If fqc < 100000 Then fqc = 0.0
                            fqc = fqc - fqc Mod 10000
                            D1(2, 3).Value = fqc
                            If fqc > 99999 And fqc < 200000 Then
                                OPRate = 0.25
                            ElseIf fqc > 199999 Then
                                OPRate = 0.5
                            End If
                            cirRATE -= OPRate
                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Math.Round((fqc * cirRATE) / 1000)
                        End If
                    End If
                Else
                    ' Other modes need the tick and a term of 10 to 35. Columns 3 to 7 use the
                    ' same adjustments as the base plan: cirRATE less 2 percent over one
                    ' installment, less 1 percent over two, unchanged over four and over twelve,
                    ' and plus 5 percent over twelve.
                    If D1(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then
                        If IsDBNull(D1(2, 3).Value) Then D1(2, 3).Value = 0
                        If Val(D1(2, 3).Value) = 0 Then
                            fqc = Val(txtSA.Text)
                            If fqc > 500000 Then fqc = 500000
                            If fqc Mod 10000 > 0 Then fqc = fqc - fqc Mod 10000
                            D1(2, 3).Value = fqc

                            ' Example: cover 300000 and cirRATE 5 give 300000 * 4.9 / 1000 = 1470,
                            ' then 742 (742.5 rounded to even), 375, 125 and 131 (from 131.25).
                            D1(3, 3).Value = Math.Round(((fqc * (cirRATE - cirRATE * 2 / 100))) / 1000)
                            D1(4, 3).Value = Math.Round(((fqc * (cirRATE - cirRATE * 1 / 100))) / 2000)
                            D1(5, 3).Value = Math.Round((fqc * cirRATE) / 4000)
                            D1(6, 3).Value = Math.Round((fqc * cirRATE) / 12000)
                            D1(7, 3).Value = Math.Round((fqc * (cirRATE + cirRATE * 5 / 100)) / 12000)
                            Call dototals()


                        ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then
                            fqc = Val(txtSA.Text)
                            If fqc > 500000 Then fqc = 500000
                            If fqc Mod 10000 > 0 Then fqc = fqc - fqc Mod 10000
                            D1(2, 3).Value = fqc

                            D1(3, 3).Value = Math.Round(((fqc * (cirRATE - cirRATE * 2 / 100))) / 1000)
                            D1(4, 3).Value = Math.Round(((fqc * (cirRATE - cirRATE * 1 / 100))) / 2000)
                            D1(5, 3).Value = Math.Round((fqc * cirRATE) / 4000)
                            D1(6, 3).Value = Math.Round((fqc * cirRATE) / 12000)
                            D1(7, 3).Value = Math.Round((fqc * (cirRATE + cirRATE * 5 / 100)) / 12000)
                            Call dototals()

                        ElseIf Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text) Then
                            ' Here a typed amount is cut down to a multiple of 10000 first and
                            ' then set to 0 if under 50000, so 57000 becomes 50000 and 45000
                            ' becomes 0.
                            fqc = Val(D1(2, 3).Value)
                            If fqc > 500000 Then fqc = 500000
                            If fqc Mod 10000 > 0 Then fqc = fqc - fqc Mod 10000
                            If fqc < 50000 Then fqc = 0.0
                            D1(2, 3).Value = fqc

                            D1(3, 3).Value = Math.Round(((fqc * (cirRATE - cirRATE * 2 / 100))) / 1000)
                            D1(4, 3).Value = Math.Round(((fqc * (cirRATE - cirRATE * 1 / 100))) / 2000)
                            D1(5, 3).Value = Math.Round((fqc * cirRATE) / 4000)
                            D1(6, 3).Value = Math.Round((fqc * cirRATE) / 12000)
                            D1(7, 3).Value = Math.Round((fqc * (cirRATE + cirRATE * 5 / 100)) / 12000)
                            Call dototals()
                        End If

                    End If

                End If

                ' See For Plan 48 PWB
                If Plancode = "48" Or Plancode = "048" Then
                    ' Plan 48 in a mode starting with S is unticked and cleared in row 4.
                    If (Mid(ComboMode.Text, 1, 1) = "S") Then
                        fqc = 0.0
                        D1(0, 4).Value = False
                        D1(2, 4).Value = 0
                        D1(3, 4).Value = 0
                        D1(4, 4).Value = 0
                        D1(5, 4).Value = 0
                        D1(6, 4).Value = 0
                        D1(7, 4).Value = 0
                        Call dototals()
                    End If
                End If
                ''----------------FILL FCB-----------------------''
                Call calPWBRate()
                If Plancode = "91" Or Plancode = "091" Then
                    fqc = 0.0
                    D1(0, 4).Value = False

                    D1(2, 4).Value = 0
                    D1(3, 4).Value = 0
                    D1(4, 4).Value = 0
                    D1(5, 4).Value = 0
                    D1(6, 4).Value = 0
                    D1(7, 4).Value = 0
                    Call dototals()
                    PWBRate = 0.0
                End If
                ' calPWBRate has just been called and its result is read from PWBRate. Plans 88,
                ' 088 and 133 untick and clear row 4, and PWBRate is forced to 0 for them below,
                ' so the formulas then write 0.
                If Plancode = "88" Or Plancode = "133" _
                            Or Plancode = "088" Then
                    D1(0, 4).Value = False

                    D1(2, 4).Value = 0
                    D1(3, 4).Value = 0
                    D1(4, 4).Value = 0
                    D1(5, 4).Value = 0
                    D1(6, 4).Value = 0
                    D1(7, 4).Value = 0
                    Call dototals()
                End If
                ' Row 4 depends on row 3: when row 3 is unticked, row 4 is unticked and its rate
                ' is set to 0.
                If D1(0, 3).Value = False Then
                    D1(0, 4).Value = False
                    PWBRate = 0.0
                End If
                If Plancode = "88" Or Plancode = "088" Or _
                    Plancode = "133" Then


                    PWBRate = 0.0
                End If
                Dim TotPrmA1 As Double
                ' Each row 4 premium is PWBRate percent of the column's sum over rows 0 to 2,
                ' which is why those rows are filled first; row 3 is not included. Example: 14100
                ' + 360 + 1300 = 15760 in column 3 at PWBRate 3 gives 472.8, which is written as
                ' 473.
                TotPrmA1 = Val(D1(3, 0).Value) + Val(D1(3, 1).Value) + Val(D1(3, 2).Value)
                D1(3, 4).Value = Math.Round(TotPrmA1 * PWBRate / 100)
                Dim TotPrmA2 As Double
                TotPrmA2 = Val(D1(4, 0).Value) + Val(D1(4, 1).Value) + Val(D1(4, 2).Value)
                D1(4, 4).Value = Math.Round(TotPrmA2 * PWBRate / 100)
                Dim TotPrmA3 As Double
                TotPrmA3 = Val(D1(5, 0).Value) + Val(D1(5, 1).Value) + Val(D1(5, 2).Value)
                D1(5, 4).Value = Math.Round(TotPrmA3 * PWBRate / 100)
                Dim TotPrmA4 As Double
                TotPrmA4 = Val(D1(6, 0).Value) + Val(D1(6, 1).Value) + Val(D1(6, 2).Value)
                D1(6, 4).Value = Math.Round(TotPrmA4 * PWBRate / 100)
                Dim TotPrmA5 As Double
                TotPrmA5 = Val(D1(7, 0).Value) + Val(D1(7, 1).Value) + Val(D1(7, 2).Value)
                D1(7, 4).Value = Math.Round(TotPrmA5 * PWBRate / 100)
                Call dototals()
            Else
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0
            End If
        Else
            ' For plans 91 and 091, row 1 is ticked with a sum assured of SA capped at 750000, all
            ' of its premium columns including 8 are set to 0, and rows 2 to 4 are unticked.
            D1(0, 1).Value = True
            TotPrmA = Val(txtSA.Text)
            If TotPrmA > 750000 Then TotPrmA = 750000
            D1(2, 1).Value = TotPrmA
            D1(3, 1).Value = 0
            D1(4, 1).Value = 0
            D1(5, 1).Value = 0
            D1(6, 1).Value = 0
            D1(7, 1).Value = 0
            D1(8, 1).Value = 0
            D1(0, 2).Value = False
            D1(0, 3).Value = False
            D1(0, 4).Value = False
            Call dototals()
        End If

        ' Plans 814 and 817 enable the SerTax and ComboSetOption controls and tick SerTax. For any
        ' other plan these controls keep their current state.
        If Plancode = "814" Or Plancode = "817" Then
            SerTax.Enabled = True
            ComboSetOption.Enabled = True
            SerTax.Checked = True
        End If

    End Sub

End Class
