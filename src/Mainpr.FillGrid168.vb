' Fills the premium grid D1 for plan 168. Row 0 is priced on the sum assured typed in txtSA, and
' rows 1 to 4 are add-ons. In each row, column 0 is a checkbox and column 2 a sum assured. Columns
' 3 to 7 hold modal premiums and column 8 a single premium. FillGrid168 reads plan code, term,
' premium term, mode and sum assured from the form, looks up rates over OLE DB through
' m.strConnXLDB, and writes the rows in order 0 to 4, because row 4 is summed from rows 0 to 2. It
' shares the rate fields TPrate, DABrate, TRiderRate, cirRATE and PWBRate with the rest of Mainpr,
' and calls dototals repeatedly as cells change.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns 3 to 6 divide the annual figure by 1, 2, 4 and 12, and column 7 also divides by 12.
    ''' Column 8 is filled only in mode S. An unrecognised mode letter leaves every row untouched
    ''' after a message.
    ''' </summary>
    Private Sub FillGrid168()
        ' Clearing row 1's sum assured here means the check further down finds it at or below
        ' zero. Row 1 therefore copies row 0's sum assured on every call.
        D1.Item(2, 1).Value = 0
        Dim pNotSet As Boolean = False

        Dim fmonthly As Boolean = False


        ' Row 0 is forced on and gets the typed sum assured. Later rows copy column 2 of this row
        ' when their own sum assured is empty.
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text


        Dim pPlanCode As String
        Dim pPolTerm, PPT As Integer
        pPlanCode = txtPlanCode.Text
        ' Assigning combo text to an Integer uses implicit conversion, which throws
        ' InvalidCastException on non-numeric text. The Val calls used elsewhere return 0 instead.
        pPolTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        Dim pMode As String
        pMode = ComboMode.Text
        Dim pMainSA As Double
        Dim pAge As Integer = 0

        ' Only plan 168 feeds the txtNBD value into the age used by the rate lookup. Any other
        ' plan code queries with age 0.
        If pPlanCode = "168" Then
            pAge = Val(txtNBD.Text)

        End If
        pMainSA = Val(txtSA.Text)
        Dim pPremVal As Double = 0


        Dim rsT168 As OleDbDataReader
        Dim cmdT168 As OleDbCommand

        Dim connT168 As OleDbConnection

        Dim strt168 As String

        ' The rate row is keyed by plan number, term, premium term and age.
        strt168 = "select rate from TPrates where planno=" & Val(pPlanCode) & "and term =" & pPolTerm & " and premterm =" & PPT & " and age=" & pAge

        connT168 = New OleDbConnection(m.strConnXLDB)
        If connT168.State = ConnectionState.Open Then connT168.Close()

        connT168.Open()
        cmdT168 = New OleDbCommand(strt168, connT168)
        rsT168 = cmdT168.ExecuteReader
        rsT168.Read()
        ' TPrate is reset before the row check. When nothing matches, the premiums below come out
        ' as zero instead of reusing a rate from an earlier call.
        TPrate = 0
        If rsT168.HasRows Then

            ' TPrate is not declared in this method, so the rate outlives the call.
            TPrate = rsT168("rate")

        End If

        connT168.Close()
        connT168.Dispose()
        connT168 = Nothing

        cmdT168.Dispose()
        cmdT168 = Nothing

        Dim pMode_multiple As Integer = 0
        Dim pDisc As Double = 0
        Dim pPIndus As Double = 0

        ' The first letter of the mode picks the divisor applied to the annual premium. Y and S
        ' give 1, H gives 2 and Q gives 4. M is flagged so the block below sets 12. Any other
        ' letter shows a message and sets pNotSet, which skips all grid updates.
        If Mid(ComboMode.Text, 1, 1) = "Y" Or Mid(ComboMode.Text, 1, 1) = "S" Then
            pMode_multiple = 1

        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            pMode_multiple = 2

        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            pMode_multiple = 4

        Else
            If Mid(ComboMode.Text, 1, 1) = "M" Then
                fmonthly = True
            Else
                MsgBox("Mode wrong", MsgBoxStyle.Information, m.strCompany)
                pNotSet = True

            End If

        End If
' When M was chosen the label is passed twice. The first pass sets the divisor to 12 and clears
' the flag; the second falls into the calculation. The jump can therefore repeat only once.
RetryForThird:
        If fmonthly = True Then
            fmonthly = False
            pMode_multiple = 12
            GoTo RetryForThird
        Else
            If pNotSet = True Then
            Else

                ' pPIndus is a percentage taken off the table rate: 2 for Y, 1 for H and 0 for
                ' every other mode. It stays 0 for plan codes other than 168.
                If pPlanCode = "168" Then

                    If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                        If Mid(ComboMode.Text, 1, 1) = "H" Then

                            pPIndus = 1
                        Else
                            pPIndus = 0

                        End If

                    Else
                        pPIndus = 2
                    End If


                End If


                ' pDisc is a flat amount per thousand subtracted from the rate. It applies in mode
                ' S or when premium term is 1, and only above a sum assured of 100000.
                If Mid(ComboMode.Text, 1, 1) = "S" Or PPT = 1 Then
                    If pMainSA > 100000 Then
                        pDisc = 2

                    Else
                        pDisc = 0

                    End If

                End If

                ' Premium is the rate per thousand after the percentage and flat deductions, times
                ' sum assured over 1000, divided by the mode divisor. Example: TPrate 50, mode Y,
                ' sum assured 200000 and premium term above 1 give (50 - 1 - 0) * 200 = 9800.
                pPremVal = (TPrate - (TPrate * pPIndus / 100) - pDisc) * pMainSA / 1000


                ' Math.Round with no mode argument rounds halves to the nearest even number, so
                ' 2.5 becomes 2 and 3.5 becomes 4.
                pPremVal = Math.Round(pPremVal / pMode_multiple)

                ' For any mode other than S, all five modal columns of row 0 are filled whatever
                ' mode was chosen. Each column has its own percentage and divisor.
                If Mid(ComboMode.Text, 1, 1) <> "S" Then

                    ' The flat deduction is recomputed here on sum assured alone. Outside mode S
                    ' it therefore applies above 100000 even when premium term is more than 1.
                    pDisc = 0

                    If pMainSA > 100000 Then '18/04/13
                        pDisc = 2

                    End If

                    pMode_multiple = 1

                    pPIndus = 2

                    ' Yearly column: 2 percent off, divisor 1. Example: TPrate 50, sum assured
                    ' 200000 and pDisc 2 give (50 - 1 - 2) * 200 = 9400.
                    pPremVal = (TPrate - (TPrate * pPIndus / 100) - pDisc) * pMainSA / 1000


                    pPremVal = Math.Round(pPremVal / pMode_multiple)


                    D1.Item(3, 0).Value = pPremVal

                    pMode_multiple = 2

                    pPIndus = 1


                    ' Half-yearly column: 1 percent off, divisor 2. The same inputs give (50 - 0.5
                    ' - 2) * 200 / 2 = 4750.
                    pPremVal = (TPrate - (TPrate * pPIndus / 100) - pDisc) * pMainSA / 1000


                    pPremVal = Math.Round(pPremVal / pMode_multiple)


                    D1.Item(4, 0).Value = pPremVal

                    pMode_multiple = 4

                    pPIndus = 0


                    ' Quarterly column: no percentage, divisor 4. The same inputs give 48 * 200 /
                    ' 4 = 2400.
                    pPremVal = (TPrate - (TPrate * pPIndus / 100) - pDisc) * pMainSA / 1000


                    pPremVal = Math.Round(pPremVal / pMode_multiple)


                    D1.Item(5, 0).Value = pPremVal

                    pMode_multiple = 12

                    pPIndus = 0

                    ' Column 6: no percentage, divisor 12. The same inputs give 48 * 200 / 12 =
                    ' 800.
                    pPremVal = (TPrate - (TPrate * pPIndus / 100) - pDisc) * pMainSA / 1000


                    pPremVal = Math.Round(pPremVal / pMode_multiple)


                    D1.Item(6, 0).Value = pPremVal

                    pMode_multiple = 12

                    ' A negative percentage adds 5 percent to the rate for column 7: (50 + 2.5 -
                    ' 2) * 200 / 12 = 841.67, rounded to 842.
                    pPIndus = -5

                    pPremVal = (TPrate - (TPrate * pPIndus / 100) - pDisc) * pMainSA / 1000


                    pPremVal = Math.Round(pPremVal / pMode_multiple)


                    D1.Item(7, 0).Value = pPremVal
                    ' Column 8 holds the single premium and is zeroed whenever the mode is not S.
                    D1.Item(8, 0).Value = 0
                    dototals()

                Else
                    ' Mode S fills only the single-premium column, using the full rate less pDisc
                    ' with divisor 1, and zeroes the modal columns. Example: rate 500 and sum
                    ' assured 200000 give (500 - 2) * 200 = 99600.
                    pPIndus = 0
                    pPremVal = (TPrate - (TPrate * pPIndus / 100) - pDisc) * pMainSA / 1000
                    pPremVal = Math.Round(pPremVal / 1)

                    D1.Item(8, 0).Value = pPremVal
                    D1.Item(3, 0).Value = 0
                    D1.Item(4, 0).Value = 0
                    D1.Item(5, 0).Value = 0
                    D1.Item(6, 0).Value = 0
                    D1.Item(7, 0).Value = 0
                    dototals()
                End If

                Dim DabModSA As Double
                DabModSA = 0

                ' Val turns non-numeric cell content into 0, so such a value is treated as empty
                ' and replaced by row 0's sum assured.
                If Val(D1.Item(2, 1).Value) <= 0 Then

                    D1.Item(2, 1).Value = D1.Item(2, 0).Value
                    DabModSA = Val(D1.Item(2, 1).Value)
                Else
                    DabModSA = D1.Item(2, 1).Value
                End If
                ' Row 1's sum assured is capped at 5000000 before any premium is derived from it.
                If DabModSA > 5000000 Then DabModSA = 5000000

                Dim sql3 As String
                ' Retrieve the rate from database. 

                sql3 = "select rate from dabrates168 where term=" & Val(ComboPolTerm.Text) & "and ppt =" & Val(ComboPPT.Text)

                Dim rsDRate As OleDbDataReader
                Dim cmdDRate As OleDbCommand
                Dim connDRate As OleDbConnection
                connDRate = New OleDbConnection(m.strConnXLDB)

                If connDRate.State = ConnectionState.Open Then connDRate.Close()
                connDRate.Open()
                cmdDRate = New OleDbCommand(sql3, connDRate)
                rsDRate = cmdDRate.ExecuteReader
                rsDRate.Read()
                ' DABrate is reset so that a missing row for this term and premium term yields
                ' zero premiums in the limited-pay branch below.
                DABrate = 0


                If rsDRate.HasRows Then
                    DABrate = rsDRate("rate")
                End If

                connDRate.Close()
                connDRate.Dispose()
                connDRate = Nothing
                cmdDRate.Dispose()
                cmdDRate = Nothing

                ' An unchecked row 1 is zeroed. DabModSA is also set to 0, so the single-premium
                ' step further down writes zero for this row too.
                If D1.Item(0, 1).Value = False Then
                    DabModSA = 0
                    D1.Item(2, 1).Value = 0
                    D1.Item(3, 1).Value = 0
                    D1.Item(4, 1).Value = 0
                    D1.Item(5, 1).Value = 0
                    D1.Item(6, 1).Value = 0
                    D1.Item(7, 1).Value = "0"
                    D1.Item(8, 1).Value = "0"
                    dototals()
                Else

                    ' When term equals premium term the looked-up rate is not used, and each
                    ' column charges 1 per thousand split by 1, 2, 4 and 12. Example: 200000 gives
                    ' 200, 100, 50, 17 and 17.
                    If Val(ComboPolTerm.Text) = Val(ComboPPT.Text) Then

                        D1.Item(2, 1).Value = DabModSA
                        D1.Item(3, 1).Value = Math.Round(DabModSA * 1 / 1000)
                        D1.Item(4, 1).Value = Math.Round(DabModSA * 1 / 2000)
                        D1.Item(5, 1).Value = Math.Round(DabModSA * 1 / 4000)
                        D1.Item(6, 1).Value = Math.Round(DabModSA * 1 / 12000)
                        D1.Item(7, 1).Value = Math.Round(DabModSA * 1 / 12000)
                        dototals()

                    ElseIf ((Val(ComboPolTerm.Text) > Val(ComboPPT.Text)) And (Val(ComboPPT.Text) > 1)) Then


                        ' A term longer than the premium term, with premium term above 1, uses
                        ' DABrate per thousand with the same divisors. Any other combination, such
                        ' as premium term 1, leaves columns 3 to 7 of row 1 as they were.
                        D1.Item(2, 1).Value = DabModSA
                        D1.Item(3, 1).Value = Math.Round(DabModSA * DABrate / 1000)
                        D1.Item(4, 1).Value = Math.Round(DabModSA * DABrate / 2000)
                        D1.Item(5, 1).Value = Math.Round(DabModSA * DABrate / 4000)
                        D1.Item(6, 1).Value = Math.Round(DabModSA * DABrate / 12000)
                        D1.Item(7, 1).Value = Math.Round(DabModSA * DABrate / 12000)
                        dototals()

                    End If


                End If


                ''''''''''''''''''''''''''''''''''''' DABSinglePRemium 
                sql3 = "select rate from dabrates168 where term=" & Val(ComboPolTerm.Text) & "and ppt = 1"

                Dim rsDSPRate As OleDbDataReader
                Dim cmdDSPRate As OleDbCommand
                Dim connDSPRate As OleDbConnection
                connDSPRate = New OleDbConnection(m.strConnXLDB)

                If connDSPRate.State = ConnectionState.Open Then connDSPRate.Close()
                connDSPRate.Open()
                cmdDSPRate = New OleDbCommand(sql3, connDSPRate)
                rsDSPRate = cmdDSPRate.ExecuteReader
                rsDSPRate.Read()
                ' The second lookup fixes premium term at 1 and overwrites DABrate, so the
                ' limited-pay rate is gone from this point on.
                DABrate = 0


                If rsDSPRate.HasRows Then
                    DABrate = rsDSPRate("rate")
                End If

                connDSPRate.Close()
                ' Only a premium term of 1 writes row 1's single premium, which is sum assured
                ' times this rate over 1000. When row 1 is unchecked DabModSA is 0 here, so the
                ' cell becomes 0.
                If Val(ComboPPT.Text) = 1 Then
                    D1.Item(2, 1).Value = DabModSA
                    D1.Item(8, 1).Value = Math.Round(DabModSA * DABrate / 1000)

                End If

                dototals()


                'SECTION FOR RIDER SA
                Dim TRidSA As Double = 0

                ' Row 2 is switched off when the txtNBD value plus term exceeds 60 or the term is
                ' under 10. For example, 45 with a 20-year term gives 65 and clears the checkbox.
                If Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Or Val(ComboPolTerm.Text) < 10 Then
                    D1.Item(0, 2).Value = False
                    TRidSA = 0
                    D1.Item(2, 2).Value = 0
                    D1.Item(3, 2).Value = 0
                    D1.Item(4, 2).Value = 0
                    D1.Item(5, 2).Value = 0
                    D1.Item(6, 2).Value = 0
                    D1.Item(7, 2).Value = 0
                    D1.Item(8, 2).Value = 0
                    dototals()
                Else
                    ' Outside 18 to 50 the row is zeroed, but its checkbox is left as the user set
                    ' it.
                    If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then
                        TRidSA = 0
                        D1.Item(2, 2).Value = 0
                        D1.Item(3, 2).Value = 0
                        D1.Item(4, 2).Value = 0
                        D1.Item(5, 2).Value = 0
                        D1.Item(6, 2).Value = 0
                        D1.Item(7, 2).Value = 0
                        D1.Item(8, 2).Value = 0
                        dototals()
                    Else
                        If D1.Item(0, 2).Value = False Then
                            TRidSA = 0
                            D1.Item(2, 2).Value = 0
                            D1.Item(3, 2).Value = 0
                            D1.Item(4, 2).Value = 0
                            D1.Item(5, 2).Value = 0
                            D1.Item(6, 2).Value = 0
                            D1.Item(7, 2).Value = 0
                            D1.Item(8, 2).Value = 0
                            dototals()
                        Else
                            ' Row 2 is priced only when the main sum assured is at least 100000.
                            ' Otherwise the else branch at the end clears the checkbox and zeroes
                            ' the row.
                            If Val(txtSA.Text) >= 100000 Then 'Riders SA cant go over 25 lakh
                                If Val(D1.Item(2, 2).Value) <= 0 Then
                                    D1.Item(2, 2).Value = D1.Item(2, 0).Value
                                    TRidSA = Val(txtSA.Text)
                                Else
                                    TRidSA = Val(D1.Item(2, 2).Value)
                                End If

                                ' TRiderRate, used for every row 2 premium below, is read after
                                ' this call. The checkbox is tested again once the call returns.
                                caltermriderRate168()

                                If D1.Item(0, 2).Value = False Then
                                    TRidSA = 0
                                    D1.Item(2, 2).Value = 0
                                    D1.Item(3, 2).Value = 0
                                    D1.Item(4, 2).Value = 0
                                    D1.Item(5, 2).Value = 0
                                    D1.Item(6, 2).Value = 0
                                    D1.Item(7, 2).Value = 0
                                    D1.Item(8, 2).Value = 0

                                    dototals()

                                Else
                                    If Mid(ComboMode.Text, 1, 1) = "S" Then
                                        If D1.Item(0, 2).Value = True Then

                                            If IsDBNull(D1.Item(2, 2).Value) = True Then D1.Item(2, 2).Value = 0

                                            ' Three cases pick row 2's sum assured. Empty uses the
                                            ' main sum assured, and one at or above it is pulled
                                            ' back to the main sum assured. One between 0 and it
                                            ' is kept. A negative value matches none of these, so
                                            ' the row keeps its previous figures.
                                            If Val(D1.Item(2, 2).Value) = 0 Then

                                                TRidSA = Val(txtSA.Text)
                                                ' The sum assured is capped at 2500000 and rounded
                                                ' down to a multiple of 25000. For example, 330000
                                                ' becomes 325000.
                                                If TRidSA > 2500000 Then TRidSA = 2500000
                                                TRidSA = TRidSA - (TRidSA Mod 25000)

                                                D1.Item(2, 2).Value = TRidSA
                                                ' Mode S writes only column 8, at the rate per
                                                ' thousand with no divisor.
                                                D1.Item(8, 2).Value = Math.Round(TRidSA * TRiderRate / 1000)
                                            ElseIf Val(D1.Item(2, 2).Value) >= Val(txtSA.Text) Then

                                                TRidSA = Val(txtSA.Text)
                                                If TRidSA > 2500000 Then TRidSA = 2500000
                                                TRidSA = TRidSA - (TRidSA Mod 25000)
                                                D1.Item(2, 2).Value = TRidSA
                                                D1.Item(8, 2).Value = Math.Round(TRidSA * TRiderRate / 1000)

                                            ElseIf Val(D1.Item(2, 2).Value) > 0 And Val(D1.Item(2, 2).Value) < Val(txtSA.Text) Then
                                                TRidSA = Val(D1.Item(2, 2).Value)
                                                If TRidSA > 2500000 Then TRidSA = 2500000
                                                ' A chosen sum assured below 100000 becomes 0, so
                                                ' its premium is 0. The floor is tested before
                                                ' rounding, so 110000 stays eligible and ends as
                                                ' 100000.
                                                If TRidSA < 100000 Then TRidSA = 0
                                                TRidSA = TRidSA - (TRidSA Mod 25000)
                                                D1.Item(2, 2).Value = TRidSA

                                                D1.Item(8, 2).Value = Math.Round(TRidSA * TRiderRate / 1000)
                                            End If

                                        End If
                                    Else
                                        If D1.Item(0, 2).Value = True Then

                                            If IsDBNull(D1.Item(2, 2).Value) = True Then D1.Item(2, 2).Value = 0

                                            If Val(D1.Item(2, 2).Value) = 0 Then

                                                TRidSA = Val(txtSA.Text)
                                                If TRidSA > 2500000 Then TRidSA = 2500000
                                                TRidSA = TRidSA - (TRidSA Mod 25000)

                                                D1.Item(2, 2).Value = TRidSA
                                                ' The modal columns divide sum assured times
                                                ' TRiderRate by 1000, 2000, 4000, 12000 and 12000,
                                                ' with no percentage change between modes. For
                                                ' example, 300000 at rate 2 gives 600, 300, 150, 50
                                                ' and 50.
                                                D1.Item(3, 2).Value = Math.Round(TRidSA * TRiderRate / 1000)
                                                D1.Item(4, 2).Value = Math.Round(TRidSA * TRiderRate / 2000)
                                                D1.Item(5, 2).Value = Math.Round(TRidSA * TRiderRate / 4000)
                                                D1.Item(6, 2).Value = Math.Round(TRidSA * TRiderRate / 12000)
                                                D1.Item(7, 2).Value = Math.Round(TRidSA * TRiderRate / 12000)

                                                dototals()

                                            ElseIf Val(D1.Item(2, 2).Value) >= Val(txtSA.Text) Then

                                                TRidSA = Val(txtSA.Text)
                                                If TRidSA > 2500000 Then TRidSA = 2500000
                                                TRidSA = TRidSA - (TRidSA Mod 25000)
                                                D1.Item(2, 2).Value = TRidSA

                                                D1.Item(3, 2).Value = Math.Round(TRidSA * TRiderRate / 1000)
                                                D1.Item(4, 2).Value = Math.Round(TRidSA * TRiderRate / 2000)
                                                D1.Item(5, 2).Value = Math.Round(TRidSA * TRiderRate / 4000)
                                                D1.Item(6, 2).Value = Math.Round(TRidSA * TRiderRate / 12000)
                                                D1.Item(7, 2).Value = Math.Round(TRidSA * TRiderRate / 12000)
                                                dototals()

                                            ElseIf Val(D1.Item(2, 2).Value) > 0 And Val(D1.Item(2, 2).Value) < Val(txtSA.Text) Then


                                                TRidSA = Val(D1.Item(2, 2).Value)
                                                If TRidSA > 2500000 Then TRidSA = 2500000
                                                If TRidSA < 100000 Then TRidSA = 0

                                                TRidSA = TRidSA - (TRidSA Mod 25000)
                                                D1.Item(2, 2).Value = TRidSA

                                                D1.Item(3, 2).Value = Math.Round(TRidSA * TRiderRate / 1000)
                                                D1.Item(4, 2).Value = Math.Round(TRidSA * TRiderRate / 2000)
                                                D1.Item(5, 2).Value = Math.Round(TRidSA * TRiderRate / 4000)
                                                D1.Item(6, 2).Value = Math.Round(TRidSA * TRiderRate / 12000)
                                                D1.Item(7, 2).Value = Math.Round(TRidSA * TRiderRate / 12000)
                                                dototals()


                                            End If

                                        End If

                                    End If
                                End If


                            Else

                                ' A main sum assured under 100000 turns row 2 off entirely.
                                D1.Item(0, 2).Value = False
                                TRidSA = 0
                                D1.Item(2, 2).Value = 0
                                D1.Item(3, 2).Value = 0
                                D1.Item(4, 2).Value = 0
                                D1.Item(5, 2).Value = 0
                                D1.Item(6, 2).Value = 0
                                D1.Item(7, 2).Value = 0
                                D1.Item(8, 2).Value = 0

                                dototals()

                            End If
                        End If
                    End If
                End If

                '''''''''''CIR SECTION
                Dim CIrSA As Double = 0

                ' Row 3 is switched off when term plus the txtNBD value exceeds 60 or that value
                ' is above 50.
                If Val(ComboPolTerm.Text) + Val(txtNBD.Text) > 60 Or Val(txtNBD.Text) > 50 Then
                    D1.Item(0, 3).Value = False
                    CIrSA = 0
                    D1.Item(2, 3).Value = 0
                    D1.Item(3, 3).Value = 0
                    D1.Item(4, 3).Value = 0
                    D1.Item(5, 3).Value = 0
                    D1.Item(6, 3).Value = 0
                    D1.Item(7, 3).Value = 0
                    D1.Item(8, 3).Value = 0
                    dototals()
                Else
                    ' cirRATE is read after this call, and row 3's checkbox is tested after it
                    ' returns.
                    calcirRate168()

                    ' As for row 1, an empty or non-positive row 3 sum assured copies row 0's.
                    If Val(D1.Item(2, 3).Value) <= 0 Then
                        D1.Item(2, 3).Value = D1.Item(2, 0).Value
                        CIrSA = Val(txtSA.Text)
                    Else
                        CIrSA = Val(D1.Item(2, 3).Value)
                    End If

                    If D1.Item(0, 3).Value = False Then
                        CIrSA = 0
                        D1.Item(2, 3).Value = 0
                        D1.Item(3, 3).Value = 0
                        D1.Item(4, 3).Value = 0
                        D1.Item(5, 3).Value = 0
                        D1.Item(6, 3).Value = 0
                        D1.Item(7, 3).Value = 0
                        D1.Item(8, 3).Value = 0

                        dototals()


                    Else
                        If Mid(ComboMode.Text, 1, 1) = "S" Then

                            If D1.Item(0, 3).Value = True Then

                                If IsDBNull(D1.Item(2, 3).Value) = True Then D1.Item(2, 3).Value = 0
                                ' In mode S, row 3's sum assured is capped at 500000 and rounded
                                ' down to a multiple of 10000 before pricing.
                                If Val(D1.Item(2, 3).Value) = 0 Then

                                    CIrSA = Val(txtSA.Text)
                                    If CIrSA > 500000 Then CIrSA = 500000
                                    CIrSA = CIrSA - (CIrSA Mod 10000)
                                    D1.Item(2, 3).Value = CIrSA

                                    ' pDisc is reused as a per-thousand cut to cirRATE: 0.25 for
                                    ' 100000 to 199999 and 0.5 from 200000. When neither band
                                    ' applies, pDisc keeps the value set for the main plan. That
                                    ' value is 0 whenever the main sum assured is at most 100000.
                                    If CIrSA > 99999 And CIrSA < 200000 Then
                                        pDisc = 0.25

                                    ElseIf CIrSA > 199999 Then
                                        pDisc = 0.5


                                    End If

                                    ' cirRATE is the shared field itself, so the reduced rate
                                    ' stays in it after this method returns. Example: with sum
                                    ' assured 250000, cirRATE 10 becomes 9.5 and column 8 gets
                                    ' 2375.
                                    cirRATE = cirRATE - pDisc
                                    D1.Item(8, 3).Value = Math.Round((CIrSA * cirRATE) / 1000)

                                ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then

                                    CIrSA = Val(txtSA.Text)
                                    If CIrSA > 500000 Then CIrSA = 500000
                                    CIrSA = CIrSA - (CIrSA Mod 10000)
                                    D1.Item(2, 3).Value = CIrSA

                                    If CIrSA > 99999 And CIrSA < 200000 Then
                                        pDisc = 0.25

                                    ElseIf CIrSA > 199999 Then
                                        pDisc = 0.5


                                    End If

                                    cirRATE = cirRATE - pDisc
                                    D1.Item(8, 3).Value = Math.Round((CIrSA * cirRATE) / 1000)

                                ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then
                                    CIrSA = Val(D1.Item(2, 3).Value)
                                    If CIrSA > 500000 Then CIrSA = 500000
                                    ' In mode S, a chosen sum assured below 100000 becomes 0.
                                    If CIrSA < 100000 Then CIrSA = 0
                                    CIrSA = CIrSA - (CIrSA Mod 10000)
                                    D1.Item(2, 3).Value = CIrSA

                                    If CIrSA > 99999 And CIrSA < 200000 Then
                                        pDisc = 0.25

                                    ElseIf CIrSA > 199999 Then
                                        pDisc = 0.5

                                    End If

                                    cirRATE = cirRATE - pDisc
                                    D1.Item(8, 3).Value = Math.Round((CIrSA * cirRATE) / 1000)
                                End If

                            End If

                        Else

                            If D1.Item(0, 3).Value = True Then

                                If IsDBNull(D1.Item(2, 3).Value) = True Then D1.Item(2, 3).Value = 0
                                If Val(D1.Item(2, 3).Value) = 0 Then

                                    CIrSA = Val(txtSA.Text)
                                    If CIrSA > 500000 Then CIrSA = 500000
                                    ' Outside mode S the same 500000 cap and 10000 rounding apply.
                                    ' Testing the remainder first gives the same result as
                                    ' subtracting it every time.
                                    If CIrSA Mod 10000 > 0 Then CIrSA = CIrSA - (CIrSA Mod 10000)
                                    D1.Item(2, 3).Value = CIrSA


                                    ' The modal adjustments to cirRATE are 2 percent off for
                                    ' column 3 and 1 percent off for column 4. Columns 5 and 6
                                    ' have none, and column 7 adds 5 percent. Example: 200000 at
                                    ' rate 10 gives 1960, 990, 500, 167 and 175.
                                    D1.Item(3, 3).Value = Math.Round((CIrSA * (cirRATE - (cirRATE * 2 / 100))) / 1000)
                                    D1.Item(4, 3).Value = Math.Round((CIrSA * (cirRATE - (cirRATE * 1 / 100))) / 2000)
                                    D1.Item(5, 3).Value = Math.Round((CIrSA * (cirRATE)) / 4000)
                                    D1.Item(6, 3).Value = Math.Round((CIrSA * (cirRATE)) / 12000)
                                    D1.Item(7, 3).Value = Math.Round((CIrSA * (cirRATE + (cirRATE * 5 / 100))) / 12000)
                                    dototals()
                                ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then

                                    CIrSA = Val(txtSA.Text)
                                    If CIrSA > 500000 Then CIrSA = 500000
                                    If CIrSA Mod 10000 > 0 Then CIrSA = CIrSA - (CIrSA Mod 10000)
                                    D1.Item(2, 3).Value = CIrSA


                                    D1.Item(3, 3).Value = Math.Round((CIrSA * (cirRATE - (cirRATE * 2 / 100))) / 1000)
                                    D1.Item(4, 3).Value = Math.Round((CIrSA * (cirRATE - (cirRATE * 1 / 100))) / 2000)
                                    D1.Item(5, 3).Value = Math.Round((CIrSA * (cirRATE)) / 4000)
                                    D1.Item(6, 3).Value = Math.Round((CIrSA * (cirRATE)) / 12000)
                                    D1.Item(7, 3).Value = Math.Round((CIrSA * (cirRATE + (cirRATE * 5 / 100))) / 12000)

                                    dototals()

                                ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then

                                    CIrSA = Val(D1.Item(2, 3).Value)
                                    If CIrSA > 500000 Then CIrSA = 500000
                                    If CIrSA Mod 10000 > 0 Then CIrSA = CIrSA - (CIrSA Mod 10000)
                                    ' Outside mode S the lower limit for a chosen sum assured is
                                    ' 50000, checked after rounding. For example, 55000 becomes
                                    ' 50000 and is kept.
                                    If CIrSA < 50000 Then CIrSA = 0

                                    D1.Item(2, 3).Value = CIrSA


                                    D1.Item(3, 3).Value = Math.Round((CIrSA * (cirRATE - (cirRATE * 2 / 100))) / 1000)
                                    D1.Item(4, 3).Value = Math.Round((CIrSA * (cirRATE - (cirRATE * 1 / 100))) / 2000)
                                    D1.Item(5, 3).Value = Math.Round((CIrSA * (cirRATE)) / 4000)
                                    D1.Item(6, 3).Value = Math.Round((CIrSA * (cirRATE)) / 12000)
                                    D1.Item(7, 3).Value = Math.Round((CIrSA * (cirRATE + (cirRATE * 5 / 100))) / 12000)

                                    dototals()
                                End If
                            End If
                        End If 'END IF PPT MODE S
                    End If

                End If
                '''''''''''''''''''''''''
                calPWBRate168()


                ' PWBRate is read only after calPWBRate168 just above. In mode S only row 4's
                ' column 8 is set to zero. In other modes row 4 depends on row 3, because an
                ' unchecked row 3 forces row 4's checkbox off.
                If Mid(ComboMode.Text, 1, 1) <> "S" Then

                    If D1.Item(0, 3).Value = False Then
                        D1.Item(0, 4).Value = False
                    End If

                    If D1.Item(0, 4).Value <> False Then

                        Dim PWBprem_1 As Double


                        ' Each modal column of row 4 is PWBRate percent of that column's total
                        ' over rows 0, 1 and 2, so those rows must be written first. For example,
                        ' 9400 + 200 + 600 at PWBRate 5 gives 510.
                        PWBprem_1 = (Val(D1.Item(3, 0).Value) + Val(D1.Item(3, 1).Value) + Val(D1.Item(3, 2).Value))
                        D1.Item(3, 4).Value = Math.Round((PWBprem_1 * PWBRate / 100))


                        Dim PWBprem_2 As Double
                        PWBprem_2 = (Val(D1.Item(4, 0).Value) + Val(D1.Item(4, 1).Value) + Val(D1.Item(4, 2).Value))
                        D1.Item(4, 4).Value = Math.Round((PWBprem_2 * PWBRate / 100))


                        Dim PWBprem_3 As Double
                        PWBprem_3 = (Val(D1.Item(5, 0).Value) + Val(D1.Item(5, 1).Value) + Val(D1.Item(5, 2).Value))
                        D1.Item(5, 4).Value = Math.Round((PWBprem_3 * PWBRate / 100))

                        Dim PWBprem_4 As Double
                        PWBprem_4 = (Val(D1.Item(6, 0).Value) + Val(D1.Item(6, 1).Value) + Val(D1.Item(6, 2).Value))
                        D1.Item(6, 4).Value = Math.Round((PWBprem_4 * PWBRate / 100))

                        Dim PWBprem_5 As Double
                        PWBprem_5 = (Val(D1.Item(7, 0).Value) + Val(D1.Item(7, 1).Value) + Val(D1.Item(7, 2).Value))
                        D1.Item(7, 4).Value = Math.Round((PWBprem_5 * PWBRate / 100))
                        dototals()


                    Else
                        ' With row 4 off, its sum assured and modal columns are zeroed; column 8
                        ' is not touched on this path.
                        CIrSA = 0
                        D1.Item(2, 4).Value = 0
                        D1.Item(3, 4).Value = 0
                        D1.Item(4, 4).Value = 0
                        D1.Item(5, 4).Value = 0
                        D1.Item(6, 4).Value = 0
                        D1.Item(7, 4).Value = 0
                        dototals()

                    End If
                Else
                    D1.Item(8, 4).Value = "0"
                    dototals()


                End If
            End If
            pNotSet = False

        End If
    End Sub
End Class
