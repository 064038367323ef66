' Fills the D1 cells for rows 0 to 4 from the plan code, terms, mode, sa and age inputs on the
' form, then enables SerTax for plans 814 and 817. Row 0 scales TPrate, looked up once through
' TPrates.TPRateTables.TPratesNew, per 1000 of sa. It applies deductions by sa band and by
' instalment count and writes the results into columns 3 to 7, or into column 8 when the mode text
' starts with "S". Rows 1 to 3 each take an amount in column 2 and spread a rate over the same
' columns. That amount is defaulted from sa, capped and rounded down to a step, and the rate is a
' fixed rate, TRiderRate or cirRATE. Row 4 holds a PWBRate percentage of the column sums of rows 0
' to 2. Checks on plan code, the ages in txtNBD and txtLBD, mode and policy term zero a row and
' often clear its column 0 value; caltermriderRate, calcirRate and calPWBRate are called before
' their rate fields are read, and dototals is called after most row changes.
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports PdfSharp
Imports PdfSharp.Pdf
Imports System.Net.Http

Imports PdfSharp.Drawing

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the form inputs afresh on each call and overwrites rows 0 to 4. Column 0 of rows 1 to
    ''' 4 and the amounts already typed into column 2 of rows 2 and 3 are read back and can change
    ''' the result.
    ''' </summary>
    Private Sub FillGrid()

        ' Row 0 is always set to True, and its column 2 gets the raw sa text, not the Val-parsed
        ' number used in the sums.
        D1(0, 0).Value = True


        D1(2, 0).Value = txtSA.Text

        Dim PlanCode As String, PT, PPT As Integer, mode As String, Age As Integer
        Dim EntryAge As Integer

        Dim Gross, NR As Double
        Dim i, j As Integer

        Dim TOTALNBD, TOTALLD, TerminalDur, terminalDur1, BasicTerm As Double

        Dim LA, LMode, Sa1, Rider1 As Double
        Dim NTER As Double

        PlanCode = txtPlanCode.Text
        ' These are implicit String-to-Integer conversions, so empty or non-numeric text in
        ' ComboPolTerm or ComboPPT raises InvalidCastException here, after row 0 columns 0 and 2
        ' have already been written.
        PT = ComboPolTerm.Text
        PPT = ComboPPT.Text

        mode = ComboMode.Text

        Age = 0


        ' Val reads only the leading numeric part of the text and gives 0 for blank text, so a
        ' blank txtSA yields sa = 0 rather than an error.
        Dim sa As Double = Val(txtSA.Text)

        NR = 0

        ' For these plans the age passed to the rate lookup comes from txtNBD, for 89/089 it comes
        ' from txtEntryAge, and for any other plan code it stays 0. Each plan is listed with and
        ' without a leading zero because PlanCode is compared as text.
        If PlanCode = "14" Or PlanCode = "814" Or PlanCode = "817" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "090" Or PlanCode = "91" Or PlanCode = "091" Or PlanCode = "88" Or PlanCode = "088" Or PlanCode = "133" Or PlanCode = "48" Or PlanCode = "048" Or PlanCode = "103" Then
            Age = Val(txtNBD.Text)
        End If
        If PlanCode = "89" Or PlanCode = "089" Then
            Age = Val(txtEntryAge.Text)
        End If


        ' TPrate is looked up once from plan, policy term, PPT and age; every row 0 amount below
        ' is TPrate per 1000 of sa after deductions.
        TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, PT, PPT, Age)


        j = 0
        Dim ssr = 0.0
        Dim serrate As Double = 0

        ' serrate is a flat deduction from TPrate chosen by sa band. For 814, Single mode or sa
        ' below 200000 gives 0, 200000 to 495000 gives 2, and above that gives 3. Other plans get
        ' 0 below 55000, 1 from 55000 to 100000, and 2 above 100000.
        If PlanCode = "814" Then

            If mode = "Single" Then
                serrate = 0
            Else
                If sa >= 200000 Then

                    If sa >= 200000 And sa <= 495000 Then serrate = 2 Else serrate = 3
                Else
                    serrate = 0
                End If
            End If

        Else
            If sa >= 55000 Then

                If sa >= 55000 And sa <= 100000 Then serrate = 1 Else serrate = 2
            Else
                serrate = 0
            End If

        End If


        ' Any mode text not starting with "S" fills columns 3 to 7, each with NR = (TPrate −
        ' TPrate·ssr/100 − serrate)·sa/1000, plus the age extra, divided by j. Example, non-814:
        ' TPrate 50, sa 200000, serrate 2 and ssr 3 give column 3 = (50 − 1.5 − 2)·200 = 9300.
        If Not Mid(ComboMode.Text, 1, 1) = "S" Then
            j = 1

            ' ssr is a percentage rebate on TPrate; column 3 takes 2 for plan 814 and 3 for every
            ' other plan.
            If PlanCode = "814" Then ssr = 2 Else ssr = 3
            NR = (TPrate - ((TPrate * ssr) / 100) - serrate) * sa / 1000

            ' The age extra, txtAgeExtraRate per 1000 of sa, is added before the division by j, so
            ' it is split over the instalments like the base rate. It is skipped when the box is
            ' unchecked or the text is empty or not numeric.
            If CBageExtraPrm.Checked Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        NR = NR + (sa * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If

            End If


            ' j is the number of parts the yearly figure is split into: 1, 2, 4, 12 and 12 for
            ' columns 3 to 7.
            NR = NR / j

            ' Math.Round on a Double rounds halves to the nearest even number, so 842.5 becomes
            ' 842 while 843.5 becomes 844.
            NR = Math.Round(NR)
            D1(3, 0).Value = NR
            j = 2


            ' Column 4 halves a figure rebated by 1% for 814 or 1.5% otherwise; in the example (50
            ' − 0.75 − 2)·200 / 2 = 4725.
            If PlanCode = "814" Then ssr = 1 Else ssr = 1.5
            NR = (TPrate - ((TPrate * ssr) / 100) - serrate) * sa / 1000

            If CBageExtraPrm.Checked Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        NR = NR + (sa * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If

            NR = NR / j

            NR = Math.Round(NR)
            D1(4, 0).Value = NR

            ' Column 5 has no rebate, so the example gives (50 − 2)·200 / 4 = 2400.
            j = 4
            ssr = 0

            NR = (TPrate - ((TPrate * ssr) / 100) - serrate) * sa / 1000

            If CBageExtraPrm.Checked Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        NR = NR + (sa * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If

            NR = NR / j

            NR = Math.Round(NR)
            D1(5, 0).Value = NR


            ' Column 6 spreads the same unrebated figure over 12 parts: 9600 / 12 = 800 in the
            ' example.
            j = 12
            ssr = 0

            NR = (TPrate - ((TPrate * ssr) / 100) - serrate) * sa / 1000

            If CBageExtraPrm.Checked Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        NR = NR + (sa * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If

            NR = NR / j

            NR = Math.Round(NR)
            D1(6, 0).Value = NR

            j = 12

            ' A negative ssr raises TPrate by 5%, so column 7 comes out above column 6 over the
            ' same 12 parts: (50 + 2.5 − 2)·200 / 12 = 841.67, rounded to 842.
            ssr = -5

            NR = (TPrate - ((TPrate * ssr) / 100) - serrate) * sa / 1000

            If CBageExtraPrm.Checked Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        NR = NR + (sa * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If

            NR = NR / j

            NR = Math.Round(NR)
            D1(7, 0).Value = NR

            Call dototals()
        Else


            ' Modes starting with "S" put one amount in column 8 and zero columns 3 to 7, with
            ' serrate and ssr both 0. For plan 817, Singpre is a deduction per 1000 of sa by band:
            ' 0 up to 95000, 18 from 100000 to 195000, 25 from 200000 to 295000, and 30 from
            ' 300000 up. For example, sa 150000 gives 150·18 = 2700.
            Dim Singpre As Double = 0
            If PlanCode = "817" Then
                If sa >= 50000 And sa <= 95000 Then Singpre = sa / 1000 * (0)
                If sa >= 100000 And sa <= 195000 Then Singpre = sa / 1000 * (18)
                If sa >= 200000 And sa <= 295000 Then Singpre = sa / 1000 * (25)
                If sa >= 300000 And sa <= 9999995000 Then Singpre = sa / 1000 * (30)

            End If
            serrate = 0

            ssr = 0

            ' Example for plan 817 with TPrate 50 and sa 150000: NR = 7500, so column 8 = 7500 −
            ' 2700 = 4800.
            NR = (TPrate - ((TPrate * ssr) / 100) - serrate) * sa / 1000
            NR = Math.Round(NR / 1)
            D1(3, 0).Value = 0
            D1(4, 0).Value = 0
            D1(5, 0).Value = 0
            D1(6, 0).Value = 0
            D1(7, 0).Value = 0

            D1(8, 0).Value = NR - Singpre

            Call dototals()

        End If

        ' Row 1's column 2 is reset to 0 here, before the checks below read it.
        D1(2, 1).Value = 0

        ' Plan 48/048 in a mode starting with "S" clears row 1's column 0, which the chain below
        ' then treats as switched off.
        If txtPlanCode.Text = "48" Or txtPlanCode.Text = "048" Then
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                D1(0, 1).Value = False
            End If
        End If


        ' LMode starts from the 0 just written into column 2 and is rebuilt below.
        LMode = D1(2, 1).Value

        ' Either age below 18 also clears row 1; because Val gives 0 for blank text, a blank
        ' txtNBD or txtLBD clears it too.
        If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then D1(0, 1).Value = False

        ' For plans other than 91/091, row 1 columns 2 to 7 are zeroed when the row is off, when
        ' the mode starts with "S", or when the txtNBD age is outside 18 to 60; only otherwise is
        ' an amount worked out. Plan 91/091 goes to the Else near the end instead.
        If Not (txtPlanCode.Text = "91" Or txtPlanCode.Text = "091") Then
            If D1(0, 1).Value = False Then
                LMode = 0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            ElseIf Mid(mode, 1, 1) = "S" Then
                LMode = 0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then
                LMode = 0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                LMode = 0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                Call dototals()
            ElseIf D1(0, 1).Value = True Then

                ' A DBNull in column 2 is turned into 0 first, so Val can read it.
                If IsDBNull(D1(2, 1).Value) Then D1(2, 1).Value = 0
                ' With no amount given, LMode defaults to sa capped at 5,000,000.
                If Val(D1(2, 1).Value) = 0 Then
                    LMode = Val(txtSA.Text)
                    If LMode > CDbl(5000000) Then LMode = 5000000
                    ' Val(PlanCode) is a Double, so "89" is converted to a number for this
                    ' comparison and both "89" and "089" take the Else branch with rate 0.002,
                    ' while other plans use 0.001. Columns 3 to 7 divide the yearly figure by 1,
                    ' 2, 4, 12 and 12, so LMode 200000 gives 200, 100, 50, 17 and 17.
                    If Not Val(PlanCode) = "89" Then

                        D1(2, 1).Value = LMode

                        D1(3, 1).Value = Math.Round(LMode * 0.001)
                        D1(4, 1).Value = Math.Round((LMode * 0.001 / 2))
                        D1(5, 1).Value = Math.Round((LMode * 0.001 / 4))
                        D1(6, 1).Value = Math.Round((LMode * 0.001 / 12))
                        D1(7, 1).Value = Math.Round((LMode * 0.001 / 12))

                        Call dototals()
                    Else
                        D1(2, 1).Value = LMode

                        ' This is the same spread at twice the rate: LMode 200000 gives 400, 200,
                        ' 100, 33 and 33.
                        D1(3, 1).Value = Math.Round((LMode * 0.002))
                        D1(4, 1).Value = Math.Round((LMode * 0.002 / 2))
                        D1(5, 1).Value = Math.Round((LMode * 0.002 / 4))
                        D1(6, 1).Value = Math.Round((LMode * 0.002 / 12))
                        D1(7, 1).Value = Math.Round((LMode * 0.002 / 12))

                        Call dototals()
                    End If

                ElseIf Val(D1(2, 1).Value) >= Val(txtSA.Text) Then

                    LMode = Val(txtSA.Text)
                    If LMode > CDbl(5000000) Then LMode = 5000000
                    If Not Val(PlanCode) = "89" Then

                        D1(2, 1).Value = LMode

                        D1(3, 1).Value = Math.Round((LMode * 0.001))
                        D1(4, 1).Value = Math.Round((LMode * 0.001 / 2))
                        D1(5, 1).Value = Math.Round((LMode * 0.001 / 4))
                        D1(6, 1).Value = Math.Round((LMode * 0.001 / 12))
                        D1(7, 1).Value = Math.Round((LMode * 0.001 / 12))

                        Call dototals()
                    Else
                        D1(2, 1).Value = LMode

                        D1(3, 1).Value = Math.Round((LMode * 0.002))
                        D1(4, 1).Value = Math.Round((LMode * 0.002 / 2))
                        D1(5, 1).Value = Math.Round((LMode * 0.002 / 4))
                        D1(6, 1).Value = Math.Round((LMode * 0.002 / 12))
                        D1(7, 1).Value = Math.Round((LMode * 0.002 / 12))
                        Call dototals()
                    End If

                ElseIf Val(D1(2, 1).Value) > 0 And Val(D1(2, 1).Value) < Val(txtSA.Text) Then
                    LMode = Val(D1(2, 1).Value)
                    If LMode > CDbl(5000000) Then LMode = 5000000
                    If LMode < 25000 Then LMode = 0

                    If LMode Mod 5000 > 0 Then
                        LMode = LMode - (LMode Mod 5000)
                    End If
                    If Not Val(PlanCode) = "89" Then

                        D1(2, 1).Value = LMode
                        D1(3, 1).Value = Math.Round((LMode * 0.001))
                        D1(4, 1).Value = Math.Round((LMode * 0.001 / 2))
                        D1(5, 1).Value = Math.Round((LMode * 0.001 / 4))
                        D1(6, 1).Value = Math.Round((LMode * 0.001 / 12))
                        D1(7, 1).Value = Math.Round((LMode * 0.001 / 12))

                        Call dototals()
                    Else
                        D1(2, 1).Value = LMode

                        D1(3, 1).Value = Math.Round((LMode * 0.002))
                        D1(4, 1).Value = Math.Round((LMode * 0.002 / 2))
                        D1(5, 1).Value = Math.Round((LMode * 0.002 / 4))
                        D1(6, 1).Value = Math.Round((LMode * 0.002 / 12))
                        D1(7, 1).Value = Math.Round((LMode * 0.002 / 12))

                        Call dototals()
                    End If

                End If
            End If


            ' Plans 103 and 89/089 switch rows 2 to 4 off and zero only their column 2 amounts,
            ' leaving the other columns as they were; of the two, only 103 calls dototals here.
            If PlanCode = "103" Then
                D1(0, 2).Value = False

                D1(0, 3).Value = False

                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0

                Call dototals()

            ElseIf PlanCode = "089" Or PlanCode = "89" Then

                D1(0, 2).Value = False

                D1(0, 3).Value = False

                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0
            ElseIf Not (PlanCode = "091" Or PlanCode = "91") Then

                ' Rider1 starts from row 1's amount and is replaced by row 2's own value in the
                ' branches that compute one.
                Rider1 = D1(2, 1).Value

                ' Row 2 is zeroed, column 8 included, when it is off, when txtNBD is under 18 or
                ' txtLBD is over 60, or when sa is under 100000. The last two cases also switch
                ' the row off.
                If D1(0, 2).Value = False Then
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    Rider1 = 0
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
                    Rider1 = 0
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
                    Rider1 = 0
                    Call dototals()
                ElseIf Not (PlanCode = "133" Or PlanCode = "88" Or PlanCode = "088" Or PlanCode = "91" Or PlanCode = "091") Then
                    Call caltermriderRate()
                    If PlanCode = "91" Or PlanCode = "091" Or PlanCode = "88" Or PlanCode = "088" Or PlanCode = "133" Then
                        Rider1 = 0
                        D1(0, 2).Value = False
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        Call dototals()
                    ElseIf D1(0, 2).Value = False Then
                        Rider1 = 0
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        D1(8, 2).Value = 0
                        Call dototals()
                    ElseIf Val(txtSA.Text) < 100000 Then
                        Rider1 = 0
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        Call dototals()
                    ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then
                        Rider1 = 0
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        Call dototals()
                    ElseIf Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Then
                        Rider1 = 0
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
                            If Val(D1(2, 2).Value) = 0 Then
                                Rider1 = Val(txtSA.Text)
                                If Rider1 > CDbl(2500000) Then Rider1 = 2500000
                                Rider1 = Rider1 - (Rider1 Mod 25000)
                                D1(2, 2).Value = Rider1
                                D1(8, 2).Value = Math.Round(Rider1 * TRiderRate / 1000)

                            ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                Rider1 = Val(txtSA.Text)
                                If Rider1 > CDbl(2500000) Then Rider1 = 2500000
                                Rider1 = Rider1 - (Rider1 Mod 25000)
                                D1(2, 2).Value = Rider1
                                D1(8, 2).Value = Math.Round(Rider1 * TRiderRate / 1000)

                            ElseIf Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) < Val(txtSA.Text) Then
                                ' A smaller typed amount is capped, set to 0 below 100000, and
                                ' rounded down to a multiple of 25000, so 130000 becomes 125000.
                                Rider1 = Val(D1(2, 2).Value)
                                If Rider1 > CDbl(2500000) Then Rider1 = 2500000
                                If Rider1 < 100000 Then Rider1 = 0
                                Rider1 = Rider1 - (Rider1 Mod 25000)
                                D1(2, 2).Value = Rider1
                                D1(8, 2).Value = Math.Round(Rider1 * TRiderRate / 1000)

                            End If
                        End If

                    ElseIf ((D1(0, 2).Value = True) And ((Val(ComboPolTerm.Text) >= 10)) And ((Val(ComboPolTerm.Text) <= 35))) Then
                        If IsDBNull(D1(2, 2).Value) Then D1(2, 2).Value = 0
                        If Val(D1(2, 2).Value) = 0 Then
                            Rider1 = Val(txtSA.Text)
                            If Rider1 > CDbl(2500000) Then Rider1 = 2500000
                            Rider1 = Rider1 - (Rider1 Mod 25000)
                            D1(2, 2).Value = Rider1
                            D1(3, 2).Value = Math.Round(Rider1 * TRiderRate / 1000)
                            D1(4, 2).Value = Math.Round(Rider1 * TRiderRate / 2000)
                            D1(5, 2).Value = Math.Round(Rider1 * TRiderRate / 4000)
                            D1(6, 2).Value = Math.Round(Rider1 * TRiderRate / 12000)
                            D1(7, 2).Value = Math.Round(Rider1 * TRiderRate / 12000)
                            Call dototals()

                        ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                            Rider1 = Val(txtSA.Text)
                            If Rider1 > CDbl(2500000) Then Rider1 = 2500000
                            Rider1 = Rider1 - (Rider1 Mod 25000)
                            D1(2, 2).Value = Rider1
                            D1(3, 2).Value = Math.Round(Rider1 * TRiderRate / 1000)
                            D1(4, 2).Value = Math.Round(Rider1 * TRiderRate / 2000)
                            D1(5, 2).Value = Math.Round(Rider1 * TRiderRate / 4000)
                            D1(6, 2).Value = Math.Round(Rider1 * TRiderRate / 12000)
                            D1(7, 2).Value = Math.Round(Rider1 * TRiderRate / 12000)
                            Call dototals()

                        ElseIf Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) <= Val(txtSA.Text) Then
                            Rider1 = Val(D1(2, 2).Value)
                            If Rider1 > CDbl(2500000) Then Rider1 = 2500000
                            If Rider1 < 100000 Then Rider1 = 0
                            Rider1 = Rider1 - (Rider1 Mod 25000)
                            D1(2, 2).Value = Rider1
                            D1(3, 2).Value = Math.Round(Rider1 * TRiderRate / 1000)
                            D1(4, 2).Value = Math.Round(Rider1 * TRiderRate / 2000)
                            D1(5, 2).Value = Math.Round(Rider1 * TRiderRate / 4000)
                            D1(6, 2).Value = Math.Round(Rider1 * TRiderRate / 12000)
                            D1(7, 2).Value = Math.Round(Rider1 * TRiderRate / 12000)
                            Call dototals()
                        End If
                    End If
                Else
                    ' Plans 133, 88/088 and 91/091 end up here, with row 2 switched off and
                    ' columns 2 to 7 zeroed.
                    D1(0, 2).Value = False

                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    Rider1 = 0
                    Call dototals()

                End If

                ' Row 3 is switched off when either age is under 18, before calcirRate runs and
                ' cirRATE is read below.
                If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then D1(0, 3).Value = False
                Call calcirRate()
                TerminalDur = D1(2, 3).Value
                If PlanCode = "91" Or PlanCode = "091" Then
                    TerminalDur = 0
                    D1(0, 3).Value = False
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    Call dototals()

                ElseIf D1(0, 3).Value = False Then
                    TerminalDur = 0
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    D1(8, 3).Value = 0
                    Call dototals()
                ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Then
                    TerminalDur = 0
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
                            TerminalDur = Val(txtSA.Text)
                            If TerminalDur > 500000 Then TerminalDur = 500000
                            TerminalDur = TerminalDur - (TerminalDur Mod 10000)
                            D1(2, 3).Value = TerminalDur
                            If TerminalDur > 99999 And TerminalDur < 200000 Then
                                serrate = 0.25
                            ElseIf TerminalDur > 199999 Then
                                serrate = 0.5
                            End If
                            ' The deduction is applied to the cirRATE field itself, so the lowered
                            ' value stays in cirRATE after this method returns, until it is next
                            ' assigned.
                            cirRATE = cirRATE - serrate
                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Math.Round((TerminalDur * cirRATE / 1000))

                        ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then
                            TerminalDur = Val(txtSA.Text)
                            If TerminalDur > 500000 Then TerminalDur = 500000
                            TerminalDur = TerminalDur - (TerminalDur Mod 10000)
                            D1(2, 3).Value = TerminalDur
                            If TerminalDur > 99999 And TerminalDur < 200000 Then
                                serrate = 0.25
                            ElseIf TerminalDur > 199999 Then
                                serrate = 0.5
                            End If
                            cirRATE = cirRATE - serrate
                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Math.Round((TerminalDur * cirRATE / 1000))
                        ElseIf Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text) Then
                            ' A typed amount below sa is capped, set to 0 under 100000, and
                            ' rounded down to a multiple of 10000.
                            TerminalDur = Val(D1(2, 3).Value)
                            If TerminalDur > 500000 Then TerminalDur = 500000
                            If TerminalDur < 100000 Then TerminalDur = 0
                            TerminalDur = TerminalDur - (TerminalDur Mod 10000)
                            D1(2, 3).Value = TerminalDur
                            If TerminalDur > 99999 And TerminalDur < 200000 Then
                                serrate = 0.25
                            ElseIf TerminalDur > 199999 Then
                                serrate = 0.5
                            End If
                            cirRATE = cirRATE - serrate
                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Math.Round(TerminalDur * cirRATE / 1000)

                        End If
                    End If
                ElseIf D1(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then

                    If IsDBNull(D1(2, 3).Value) Then D1(2, 3).Value = 0

                    If Val(D1(2, 3).Value) = 0 Then
                        TerminalDur = Val(txtSA.Text)
                        If TerminalDur > 500000 Then TerminalDur = 500000
                        ' This rounds down to a multiple of 10000: 345000 is unchanged, while
                        ' 347500 becomes 340000.
                        If TerminalDur Mod 10000 > 0 Then TerminalDur = TerminalDur - (TerminalDur Mod 10000)

                        D1(2, 3).Value = TerminalDur
                        D1(3, 3).Value = Math.Round((TerminalDur * (cirRATE - ((cirRATE * 2) / 100)) / 1000))
                        D1(4, 3).Value = Math.Round(TerminalDur * (cirRATE - ((cirRATE * 1) / 100)) / 2000)
                        D1(5, 3).Value = Math.Round(TerminalDur * (cirRATE) / 4000)
                        D1(6, 3).Value = Math.Round(TerminalDur * (cirRATE) / 12000)
                        D1(7, 3).Value = Math.Round(TerminalDur * (cirRATE + ((cirRATE * 5) / 100)) / 12000)

                        Call dototals()

                    ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then
                        TerminalDur = Val(txtSA.Text)
                        If TerminalDur > 500000 Then TerminalDur = 500000
                        If TerminalDur Mod 10000 > 0 Then TerminalDur = TerminalDur - (TerminalDur Mod 10000)

                        D1(2, 3).Value = TerminalDur
                        D1(3, 3).Value = Math.Round(TerminalDur * (cirRATE - ((cirRATE * 2) / 100)) / 1000)
                        D1(4, 3).Value = Math.Round(TerminalDur * (cirRATE - ((cirRATE * 1) / 100)) / 2000)
                        D1(5, 3).Value = Math.Round(TerminalDur * (cirRATE) / 4000)
                        D1(6, 3).Value = Math.Round(TerminalDur * (cirRATE) / 12000)
                        D1(7, 3).Value = Math.Round(TerminalDur * (cirRATE + ((cirRATE * 5) / 100)) / 12000)
                        Call dototals()
                    ElseIf Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text) Then
                        ' Here the rounding down comes before the floor, and the floor is 50000
                        ' rather than 100000: 57000 becomes 50000 and is kept, while 49000 becomes
                        ' 40000 and then 0.
                        TerminalDur = Val(D1(2, 3).Value)
                        If TerminalDur > 500000 Then TerminalDur = 500000
                        If TerminalDur Mod 10000 > 0 Then TerminalDur = TerminalDur - (TerminalDur Mod 10000)
                        If TerminalDur < 50000 Then TerminalDur = 0
                        D1(2, 3).Value = TerminalDur
                        D1(3, 3).Value = Math.Round(TerminalDur * (cirRATE - ((cirRATE * 2) / 100)) / 1000)
                        D1(4, 3).Value = Math.Round(TerminalDur * (cirRATE - ((cirRATE * 1) / 100)) / 2000)
                        D1(5, 3).Value = Math.Round(TerminalDur * (cirRATE) / 4000)
                        D1(6, 3).Value = Math.Round(TerminalDur * (cirRATE) / 12000)
                        D1(7, 3).Value = Math.Round(TerminalDur * (cirRATE + ((cirRATE * 5) / 100)) / 12000)
                        Call dototals()
                    End If
                End If

                ' Plan 48/048 in a mode starting with "S" switches row 4 off and zeroes columns 2
                ' to 7 before PWBRate is worked out.
                If PlanCode = "48" Or PlanCode = "048" Then
                    If Mid(ComboMode.Text, 1, 1) = "S" Then
                        TerminalDur = 0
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
                ' PWBRate is read only after calPWBRate has been called; the checks below may then
                ' force it to 0.
                Call calPWBRate()


                If PlanCode = "91" Or PlanCode = "091" Then
                    TerminalDur = 0
                    D1(0, 4).Value = False
                    D1(2, 4).Value = 0
                    D1(3, 4).Value = 0
                    D1(4, 4).Value = 0
                    D1(5, 4).Value = 0
                    D1(6, 4).Value = 0
                    D1(7, 4).Value = 0
                    Call dototals()

                    PWBRate = 0

                End If



                If PlanCode = "88" Or PlanCode = "133" Or PlanCode = "088" Then
                    D1(0, 4).Value = False
                    D1(2, 4).Value = 0
                    D1(3, 4).Value = 0
                    D1(4, 4).Value = 0
                    D1(5, 4).Value = 0
                    D1(6, 4).Value = 0
                    D1(7, 4).Value = 0
                    Call dototals()
                End If

                ' Row 4 depends on row 3: when row 3 is off, row 4 is switched off and PWBRate is
                ' set to 0.
                If D1(0, 3).Value = False Then
                    D1(0, 4).Value = False
                    PWBRate = 0

                End If

                ' Setting PWBRate to 0 here makes the row 4 columns written below come out as 0
                ' for these plans.
                If PlanCode = "88" Or PlanCode = "088" Or PlanCode = "133" Then
                    PWBRate = 0
                End If

                ' Each of row 4's columns 3 to 7 is PWBRate percent of the sum of rows 0, 1 and 2
                ' in that column, so rows 0 to 2 must be final before this point. For example,
                ' column 3 values of 9300, 200 and 1200 with PWBRate 5 give 10700·5/100 = 535.
                ' These cells are written whatever row 4's column 0 holds.
                NTER = Val(D1(3, 0).Value) + Val(D1(3, 1).Value) + Val(D1(3, 2).Value)
                D1(3, 4).Value = Math.Round((NTER * PWBRate) / 100)

                NTER = Val(D1(4, 0).Value) + Val(D1(4, 1).Value) + Val(D1(4, 2).Value)
                D1(4, 4).Value = Math.Round((NTER * PWBRate) / 100)


                NTER = Val(D1(5, 0).Value) + Val(D1(5, 1).Value) + Val(D1(5, 2).Value)
                D1(5, 4).Value = Math.Round((NTER * PWBRate) / 100)

                NTER = Val(D1(6, 0).Value) + Val(D1(6, 1).Value) + Val(D1(6, 2).Value)
                D1(6, 4).Value = Math.Round((NTER * PWBRate) / 100)


                NTER = Val(D1(7, 0).Value) + Val(D1(7, 1).Value) + Val(D1(7, 2).Value)
                D1(7, 4).Value = Math.Round((NTER * PWBRate) / 100)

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
            ' For plan 91/091, row 1 is switched on with an amount of sa capped at 750000 and zero
            ' in columns 3 to 8, and rows 2 to 4 are switched off.
            D1(0, 1).Value = True
            LMode = Val(txtSA.Text)
            If LMode > 750000 Then LMode = 750000
            D1(2, 1).Value = LMode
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

        ' For plans 814 and 817, SerTax and ComboSetOption are enabled and SerTax is ticked; for
        ' other plans, their state is left as it was.
        If PlanCode = "814" Or PlanCode = "817" Then
            SerTax.Enabled = True
            ComboSetOption.Enabled = True
            SerTax.Checked = True

        End If

    End Sub

End Class
