' Computes plan 149 premiums and writes them into D1, addressed as Item(column, row), where column
' 0 is a tick, column 2 a sum, and columns 3 to 7 five instalment figures. A rate is read from
' TPrates by plan, term, paying term and age into the field TPrate. It is then reduced by a
' sum-assured discount, by a maturity-bonus discount on any amount above a 500000 threshold, and
' by a per-column percentage. Row 1 gets the ADDDA sum, which shares that 500000 limit with
' txtSubsPrm, and row 2 is cleared. Row 3 is priced from ciSA and cirRATE after calcirRate, within
' age and term limits, and dototals follows each row update.
Imports AxAcroPDFLib
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Data.SQLite
Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

#Region "Functions326"
    ''' <summary>
    ''' Reads every input from the form's text boxes and combos on each call and reports only
    ''' through D1 cells and TPrate, so it can simply be rerun after any input changes.
    ''' </summary>
    Private Sub FillGrid149()
        ' Row 1's sum is reset first; it is recomputed as ADDDA further down.
        D1.Item(2, 1).Value = 0


        D1.Item(0, 0).Value = True
        ' Row 0 is the basic cover: ticked, with the entered sum assured copied as text.
        D1.Item(2, 0).Value = txtSA.Text

        Dim planno As String
        Dim polterm As Integer
        Dim ppt As Integer


        planno = txtPlanCode.Text
        ' Val reads the term and paying term combos, so blank or non-numeric text counts as 0.
        polterm = CInt(Val(ComboPolTerm.Text))
        ppt = CInt(Val(ComboPPT.Text))
        Dim mode As String
        mode = ComboMode.Text
        Dim age As Integer = 0
        Dim DDA As Integer
        Dim jstr As String
        Dim sa As Double
        sa = Val(txtSA.Text)
        Dim agentbonusval As Double = 0
        Dim premval1 As Double
        Dim PR As Double
        Dim BSA As Double
        Dim ADDDA As Double = 0
        Dim RiskSA As Double
        Dim SubsPrm As Double
        Dim tjstr As String
        ' Age enters the lookup only for plan code "149"; any other code queries with age 0.
        If planno = "149" Then age = Val(txtNBD.Text)

        ' Val(planno) keeps only the leading digits of the plan code, so the query compares planno
        ' as a number.
        tjstr = "select rate from TPrates where planno=" & Val(planno) & "and term =" & polterm & " and premterm =" & ppt & " and age=" & age & ""

        Dim cnxxt As OleDbConnection
        Dim cmdxt As OleDbCommand = Nothing
        Dim readxt As OleDbDataReader = Nothing
        cnxxt = New OleDbConnection(m.strConnXLDB)
        Try
        If (cnxxt.State = ConnectionState.Open) Then
            cnxxt.Close()
        End If
        cnxxt.Open()
        cmdxt = New OleDbCommand(tjstr, cnxxt)
        readxt = cmdxt.ExecuteReader()
        ' Only the first matching row is used.
        readxt.Read()
        ' TPrate is zeroed before the row check, so a lookup with no match gives 0 rather than the
        ' rate from a previous call.
        TPrate = 0

        If readxt.HasRows Then
            TPrate = readxt.Item("rate")
            End If
        Finally
        ' Cleanup runs even if the query throws; the exception still leaves FillGrid149, with only
        ' the row 0 and row 1 cells set above changed.
        If readxt IsNot Nothing Then readxt.Close()
        cnxxt.Close()
        cnxxt.Dispose()
        cnxxt = Nothing
        If cmdxt IsNot Nothing Then cmdxt.Dispose()
        cmdxt = Nothing
        End Try
        Dim j As Integer
        j = 0
        PR = 0
        Dim SBRate As Double
        SBRate = 0
        Dim MaturitybonusRate As Double
        MaturitybonusRate = 0

        ' SBRate is a per-thousand amount taken off the rate. Modes starting with "S" get none;
        ' otherwise it rises in sa bands, so sa 600000 falls in the 500000 to under 1000000 band
        ' and gets 1.5.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            SBRate = 0
        Else

            If sa < 300000 Then
                SBRate = 0
            ElseIf (sa >= 300000 And sa < 500000) Then
                SBRate = 1
            ElseIf (sa >= 500000 And sa < 1000000) Then
                SBRate = 1.5
            Else
                SBRate = 1.75
            End If

        End If

        ' With txtSubsPrm nonzero, SubsPrm counts toward the 500000 threshold, so only the part of
        ' sa beyond the room it leaves gets the maturity-bonus discount.
        If Val(txtSubsPrm.Text) <> 0 Then
            SubsPrm = Val(txtSubsPrm.Text)


            ' MaturitybonusRate falls with term: under 10 gives 2.25, 10 to 14 gives 1.5, 15 to 19
            ' gives 1.25, 20 to 24 gives 1.15, and the last branch is reached only for 25 or more,
            ' giving 1.
            If Val(ComboPolTerm.Text) < 10 Then
                MaturitybonusRate = 2.25
            ElseIf (Val(ComboPolTerm.Text) > 9) And (Val(ComboPolTerm.Text) < 15) Then
                MaturitybonusRate = 1.5
            ElseIf (Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20) Then
                MaturitybonusRate = 1.25
            ElseIf (Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25) Then
                MaturitybonusRate = 1.15
            ElseIf Val(ComboPolTerm.Text) > 14 Then
                MaturitybonusRate = 1
            End If

            ' RiskSA is the room left under 500000; SubsPrm 300000 leaves 200000, so sa 350000
            ' splits into 200000 at the plain rate and 150000 at the rate less MaturitybonusRate.
            If SubsPrm < 500000 Then
                RiskSA = 500000 - SubsPrm
                Dim sa1 As Double
                Dim sa2 As Double
                sa1 = 0
                sa2 = 0
                If sa > RiskSA Then
                    sa1 = RiskSA
                    sa2 = sa - sa1
                    premval1 = 0

                    ' Each block fills one column: j splits the annual amount into 1, 2, 4 or 12
                    ' instalments, and PR is a percentage taken off TPrate, 3 and 1.5 for the
                    ' first two, 0 for the next two, and -5 for column 7, which raises the rate by
                    ' 5 percent.
                    j = 1
                    PR = 3
                    premval1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa1 / 1000
                    premval1 = premval1 + ((TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa2 / 1000)

                    ' Rounding happens once, after both parts are added and divided by j.
                    D1.Item(3, 0).Value = Math.Round(premval1 / j)


                    j = 2
                    PR = 1.5
                    premval1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa1 / 1000
                    premval1 = premval1 + ((TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa2 / 1000)
                    D1.Item(4, 0).Value = Math.Round(premval1 / j)

                    j = 4
                    PR = 0
                    premval1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa1 / 1000
                    premval1 = premval1 + ((TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa2 / 1000)
                    D1.Item(5, 0).Value = Math.Round(premval1 / j)

                    j = 12
                    PR = 0
                    premval1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa1 / 1000
                    premval1 = premval1 + ((TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa2 / 1000)
                    D1.Item(6, 0).Value = Math.Round(premval1 / j)

                    j = 12
                    PR = -5
                    premval1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa1 / 1000
                    premval1 = premval1 + ((TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa2 / 1000)
                    D1.Item(7, 0).Value = Math.Round(premval1 / j)
                    dototals()


                Else
                    ' sa fits within RiskSA here, so the whole amount is priced without the
                    ' maturity-bonus discount.
                    j = 1
                    PR = 3
                    agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                    agentbonusval = Math.Round(agentbonusval / j)

                    D1.Item(3, 0).Value = agentbonusval

                    j = 2
                    PR = 1.5
                    agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                    agentbonusval = Math.Round(agentbonusval / j)
                    D1.Item(4, 0).Value = agentbonusval

                    j = 4
                    PR = 0
                    agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                    agentbonusval = Math.Round(agentbonusval / j)
                    D1.Item(5, 0).Value = agentbonusval

                    j = 12
                    PR = 0
                    agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                    agentbonusval = Math.Round(agentbonusval / j)
                    D1.Item(6, 0).Value = agentbonusval

                    j = 12
                    PR = -5
                    agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                    agentbonusval = Math.Round(agentbonusval / j)
                    D1.Item(7, 0).Value = agentbonusval
                    dototals()
                End If
            Else
                ' SubsPrm at or above 500000 leaves no room, so all of sa takes the maturity-bonus
                ' discount.
                j = 1
                PR = 3
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(3, 0).Value = agentbonusval

                j = 2
                PR = 1.5
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(4, 0).Value = agentbonusval

                j = 4
                PR = 0
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(5, 0).Value = agentbonusval

                j = 12
                PR = 0
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)

                D1.Item(6, 0).Value = agentbonusval

                j = 12
                PR = -5
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(7, 0).Value = agentbonusval
                dototals()
            End If


        Else
            ' Without SubsPrm the threshold is a flat 500000; up to and including it, sa is priced
            ' at the plain rate.
            If (Val(txtSA.Text) <= 500000) Then
                j = 1
                PR = 3
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(3, 0).Value = agentbonusval

                j = 2
                PR = 1.5
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(4, 0).Value = agentbonusval

                j = 4
                PR = 0
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(5, 0).Value = agentbonusval

                j = 12
                PR = 0
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(6, 0).Value = agentbonusval

                j = 12
                PR = -5
                agentbonusval = (TPrate - ((TPrate * PR) / 100) - SBRate) * sa / 1000
                agentbonusval = Math.Round(agentbonusval / j)
                D1.Item(7, 0).Value = agentbonusval
                dototals()
            Else
                ' Same term table as in the SubsPrm branch.
                If Val(ComboPolTerm.Text) < 10 Then
                    MaturitybonusRate = 2.25
                ElseIf (Val(ComboPolTerm.Text) > 9) And (Val(ComboPolTerm.Text) < 15) Then
                    MaturitybonusRate = 1.5
                ElseIf (Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20) Then
                    MaturitybonusRate = 1.25
                ElseIf (Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25) Then
                    MaturitybonusRate = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    MaturitybonusRate = 1
                End If
                Dim sa1 As Double
                Dim sa2 As Double
                sa1 = 0
                sa2 = 0
                ' Here sa1 and sa2 hold premiums, not amounts. With TPrate 50, sa 600000 (SBRate
                ' 1.5) and term 12 (MaturitybonusRate 1.5), the yearly rate is 50 - 1.5 - 1.5 =
                ' 47, so sa1 = 47 * 500 = 23500, sa2 = 45.5 * 100 = 4550, total 28050.
                j = 1
                PR = 3
                sa1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * 500000 / 1000
                sa1 = sa1 / j
                sa2 = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * (sa - 500000) / 1000
                sa2 = sa2 / j
                ' Each part is divided by j before the sum is rounded.
                D1.Item(3, 0).Value = Math.Round(sa1 + sa2)

                j = 2
                PR = 1.5
                sa1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * 500000 / 1000
                sa1 = sa1 / j
                sa2 = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * (sa - 500000) / 1000
                sa2 = sa2 / j
                D1.Item(4, 0).Value = Math.Round(sa1 + sa2)

                j = 4
                PR = 0
                sa1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * 500000 / 1000
                sa1 = sa1 / j
                sa2 = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * (sa - 500000) / 1000
                sa2 = sa2 / j
                D1.Item(5, 0).Value = Math.Round(sa1 + sa2)

                j = 12
                PR = 0
                sa1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * 500000 / 1000
                sa1 = sa1 / j
                sa2 = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * (sa - 500000) / 1000
                sa2 = sa2 / j
                D1.Item(6, 0).Value = Math.Round(sa1 + sa2)

                j = 12
                PR = -5
                sa1 = (TPrate - ((TPrate * PR) / 100) - SBRate) * 500000 / 1000
                sa1 = sa1 / j
                sa2 = (TPrate - ((TPrate * PR) / 100) - SBRate - MaturitybonusRate) * (sa - 500000) / 1000
                sa2 = sa2 / j
                D1.Item(7, 0).Value = Math.Round(sa1 + sa2)
            End If

        End If


        ' Row 1 starts ticked and is unticked below only if ADDDA comes out 0.
        D1.Item(0, 1).Value = True
        ADDDA = 0
        ' SubsPrm 300000 with SA 400000 sums to 700000, so ADDDA is 200000; SubsPrm of 500000 or
        ' more gives 0, and zero or negative SubsPrm gives the full SA.
        If Val(txtSubsPrm.Text) >= 500000 Then
            ADDDA = 0
        ElseIf (Val(txtSubsPrm.Text) > 0 And Val(txtSubsPrm.Text) < 500000) Then
            If Val(txtSubsPrm.Text) + Val(txtSA.Text) > 500000 Then
                ADDDA = 500000 - Val(txtSubsPrm.Text)
            Else
                ADDDA = Val(txtSA.Text)
            End If
        Else
            ADDDA = Val(txtSA.Text)
        End If
        ' The clamp keeps ADDDA between 0 and 500000, which also bounds a full-SA value from the
        ' last branch.
        If ADDDA < 0 Then ADDDA = 0
        If ADDDA > 500000 Then ADDDA = 500000
        If ADDDA = 0 Then D1.Item(0, 1).Value = False

        D1.Item(2, 1).Value = ADDDA
        ' Row 1 carries a sum only; its premium columns are set to 0.
        D1.Item(3, 1).Value = 0
        D1.Item(4, 1).Value = 0
        D1.Item(5, 1).Value = 0
        D1.Item(6, 1).Value = 0
        D1.Item(7, 1).Value = 0
        dototals()

        ' Row 2 is cleared and unticked on every call that gets this far.
        D1.Item(0, 2).Value = False
        D1.Item(2, 2).Value = 0
        D1.Item(3, 2).Value = 0
        D1.Item(4, 2).Value = 0
        D1.Item(5, 2).Value = 0
        D1.Item(6, 2).Value = 0
        D1.Item(7, 2).Value = 0
        dototals()


        ' calcirRate is called before cirRATE is used in the row 3 premiums below.
        calcirRate()
        Dim ciSA As Double
        ' ciSA starts from the sum already in row 3, so a value entered there is respected below.
        ciSA = D1.Item(2, 3).Value

        ' Row 3 is zeroed and skipped when txtNBD is outside 18 to 50 or txtNBD plus the term
        ' exceeds 60; 45 with a 20-year term gives 65 and fails.
        If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Then
            ciSA = 0
            D1.Item(2, 3).Value = 0
            D1.Item(3, 3).Value = 0
            D1.Item(4, 3).Value = 0
            D1.Item(5, 3).Value = 0
            D1.Item(6, 3).Value = 0
            D1.Item(7, 3).Value = 0
            dototals()
            GoTo A149
        End If

        ' Only a ticked row 3 with a term of 10 to 35 is recalculated; otherwise its existing
        ' values stay.
        If D1.Item(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then
            ' A DBNull cell becomes 0 so the Val test below treats it as empty.
            If IsDBNull(D1.Item(2, 3).Value) Then
                D1.Item(2, 3).Value = 0
            End If
            ' An empty row 3 defaults to the entered SA, capped at 500000 and cut down to a
            ' multiple of 10000, so 345678 becomes 340000.
            If Val(D1.Item(2, 3).Value) = 0 Then
                ciSA = Val(txtSA.Text)
                If ciSA > 500000 Then ciSA = 500000
                If ciSA Mod 10000 > 0 Then ciSA = ciSA - (ciSA Mod 10000)


                D1.Item(2, 3).Value = ciSA
                ' cirRATE is per thousand: column 3 takes 2 percent off, column 4 takes 1 percent
                ' off and halves, columns 5 and 6 divide by 4 and 12, and column 7 adds 5 percent
                ' and divides by 12.
                D1.Item(3, 3).Value = Math.Round(ciSA * (cirRATE - ((cirRATE * 2) / 100)) / 1000)
                D1.Item(4, 3).Value = Math.Round(ciSA * (cirRATE - ((cirRATE * 1) / 100)) / 2000)
                D1.Item(5, 3).Value = Math.Round(ciSA * (cirRATE) / 4000)
                D1.Item(6, 3).Value = Math.Round(ciSA * (cirRATE) / 12000)
                D1.Item(7, 3).Value = Math.Round(ciSA * (cirRATE + ((cirRATE * 5) / 100)) / 12000)
                dototals()
                GoTo A149
            End If
            ' A row 3 sum at or above the SA is pulled back to the SA under the same cap and
            ' rounding.
            If Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then
                ciSA = Val(txtSA.Text)
                If ciSA > 500000 Then ciSA = 500000
                If ciSA Mod 10000 > 0 Then ciSA = ciSA - (ciSA Mod 10000)


                D1.Item(2, 3).Value = ciSA
                D1.Item(3, 3).Value = Math.Round(ciSA * (cirRATE - ((cirRATE * 2) / 100)) / 1000)
                D1.Item(4, 3).Value = Math.Round(ciSA * (cirRATE - ((cirRATE * 1) / 100)) / 2000)
                D1.Item(5, 3).Value = Math.Round(ciSA * (cirRATE) / 4000)
                D1.Item(6, 3).Value = Math.Round(ciSA * (cirRATE) / 12000)
                D1.Item(7, 3).Value = Math.Round(ciSA * (cirRATE + ((cirRATE * 5) / 100)) / 12000)
                dototals()

            ElseIf (Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text)) Then
                ' A smaller positive sum is kept but capped and cut to a multiple of 10000; a
                ' negative sum matches no branch and is left as it is.
                ciSA = Val(D1.Item(2, 3).Value)
                If ciSA > 500000 Then ciSA = 500000
                If ciSA Mod 10000 > 0 Then ciSA = ciSA - (ciSA Mod 10000)

                ' Anything under 50000 becomes 0, which zeroes all five premiums.
                If ciSA < 50000 Then ciSA = 0
                D1.Item(2, 3).Value = ciSA
                D1.Item(3, 3).Value = Math.Round(ciSA * (cirRATE - ((cirRATE * 2) / 100)) / 1000)
                D1.Item(4, 3).Value = Math.Round(ciSA * (cirRATE - ((cirRATE * 1) / 100)) / 2000)
                D1.Item(5, 3).Value = Math.Round(ciSA * (cirRATE) / 4000)
                D1.Item(6, 3).Value = Math.Round(ciSA * (cirRATE) / 12000)
                D1.Item(7, 3).Value = Math.Round(ciSA * (cirRATE + ((cirRATE * 5) / 100)) / 12000)
                dototals()
            End If
        End If
' The early exits jump here, so row 4 is unticked on every call that gets this far.
A149:

        D1.Item(0, 4).Value = False
    End Sub

#End Region

End Class
