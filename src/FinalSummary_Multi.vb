' Builds a year-by-year cash-flow table from the finalcashflowcombined table once a tax rate is
' given, writes the derived tax and net values back to that table, and works out a rate of return
' from the yearly net flows. The show-cash-flow click resets the running totals and calls
' DoFinalise. DoFinalise fills D2 row by row, appends a totals row, then calls CalIRR and two
' update passes. Those database passes must run in that order, because each reads columns that the
' previous one wrote. The class-level totals, DR and YearCount are shared state, and only the
' click handler resets them.
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection


Public Class FinalSummary_Multi

    ''' <summary>
    ''' Index of the D2 row written next; after the read loop it points at the row that takes the
    ''' totals.
    ''' </summary>
    Dim DR As Integer
    Dim TPrm As Double
    Dim TnetPrm As Double
    Dim TTaxSaving As Double
    Dim TMat As Double
    Dim Tpen As Double
    Dim TnetReceipt As Double
    ''' <summary>
    ''' Starts at 1 for each run and grows by one per record, so after DoFinalise it equals the
    ''' record count plus one; CalIRR relies on this to know how many rows to read.
    ''' </summary>
    Dim YearCount As Integer

    Dim IRR As String
    Dim NetIRR As String
    ''' <summary>
    ''' Tax of the most recently read record. UpdateTaxAndNet reads this field rather than a
    ''' parameter, so it must be set just before that call.
    ''' </summary>
    Dim TTax As Double

    ''' <summary>
    ''' Backup of vals taken before the rate search, so each trial rate can restart from the
    ''' original flows.
    ''' </summary>
    Dim safeHeaven() As Double
    Dim vals() As Double

    ''' <summary>
    ''' DoFinalise uses the combo's text, not its selected index; Val turns that text into the
    ''' percentage applied to each premium.
    ''' </summary>
    Private Sub FinalSummary_Multi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 210
        Me.Left = 10
        ComboTaxRate.Items.Clear()
        ComboTaxRate.Items.Add("30.9")
        ComboTaxRate.Items.Add("20.6")
        ComboTaxRate.Items.Add("10.3")
        ComboTaxRate.Items.Add("0.00")

        ComboTaxRate.Text = "30.90"
    End Sub

    ''' <summary>
    ''' Restores entries 0 to 99 of vals from safeHeaven, undoing one trial pass of the rate search;
    ''' DoSave1 must have run first.
    ''' </summary>
    Private Sub BringFromHeaven1()
        Dim i As Int16
        For i = 0 To 99
            vals(i) = safeHeaven(i)
        Next i
    End Sub

    Private Sub btnGenerateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateReport.Click
    End Sub

    ''' <summary>
    ''' Totals must be reset here because DoFinalise only adds to them, so a second click would
    ''' otherwise double every total. An empty tax rate stops the run before any database work.
    ''' </summary>
    Private Sub btnShowCashFlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowCashFlow.Click

        DR = 0
        TPrm = 0
        TnetPrm = 0
        TTaxSaving = 0
        TMat = 0
        Tpen = 0
        TnetReceipt = 0
        YearCount = 1
        IRR = ""
        NetIRR = ""

        If ComboTaxRate.Text <> "" Then
            q.NegativeNetCashValue = 0
            q.PositiveNetCashValue = 0

            Call DoFinalise()
        Else
            MsgBox("Please select Income Tax Rate", MsgBoxStyle.Information, q.strCompany)
            ComboTaxRate.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Searches step by step for the rate, in percent, at which the compounded yearly flows
    ''' balance. The flows are negated column 12 values, so net premiums paid are positive and
    ''' receipts are negative. Each pass rolls the flows forward at rate r. While the last year's
    ''' balance is negative, r grows by k; otherwise r steps back and k shrinks tenfold. Example:
    ''' flows 100 and -110 give +1 at r=11, so r returns to 10, k becomes 0.1, and later passes
    ''' narrow r toward 10.
    ''' </summary>
    Private Sub CalIRR(ByVal PolTerm)

        ReDim safeHeaven(101)
        ReDim vals(101)

        Dim n As Int16
        Dim firstpositives As Int16
        Dim j As Integer
        Dim g As Double
        Dim r As Double
        Dim k As Double
        Dim Kr As String
        Dim i As Int16

        ' Reads rows 0 through YearCount-2, one per record, since YearCount is one more than the
        ' record count.
        For j = 0 To YearCount - 2
            vals(j) = Val(D2(12, j).Value) * -1
        Next j

        ' Despite its name, firstpositives ends as the highest index from 1 to 100 holding a
        ' nonzero flow, and the roll-forward stops at that year.
        For n = 1 To 100
            If vals(n) <> 0 Then
                firstpositives = n
            End If
        Next n

        Dim GotIt As Int16

        GotIt = 1

        r = 0
        k = 1
        g = 0
        i = 0

        ' The snapshot must come after vals is filled and before the first pass alters it.
        Call DoSave1()
        Kr = ""

        While GotIt = 1
            r = r + k
            g = 0
            ' Each step adds the compounded running balance into the next year, so
            ' vals(firstpositives) ends as the future value of all earlier flows plus that year's
            ' own.
            For n = 0 To firstpositives - 0
                g = vals(n) * (1 + r / 100)
                vals(n + 1) = vals(n + 1) + g
            Next n

            ' An exactly zero balance ends the search at once with the current r.
            If vals(firstpositives) <> 0 Then
                If vals(firstpositives) >= 0 Then
                    ' A non-negative balance means r overshot. Stepping back and dividing k adds
                    ' one decimal place of precision, and i counts these refinements.
                    r = r - k : k = k / 10 : i = i + 1
                End If

                ' Through five refinements the flows are restored and the search goes on; on the
                ' sixth, r is final to a step of 0.000001.
                If i <= 5 Then
                    Call BringFromHeaven1()
                Else
                    ' Str puts a leading space before a non-negative number, so the six characters
                    ' kept include that space.
                    Kr = Str(r)
                    IRR = Mid(Kr, 1, 6) + " %"
                    Exit While
                End If
            Else
                Kr = Str(r)
                IRR = Mid(Kr, 1, 6) + "%"
                Exit While
            End If
        End While
    End Sub
    ''' <summary>
    ''' Runs the same search as CalIRR over the same column 12 values and also stores its result in
    ''' IRR.
    ''' </summary>
    Private Sub CalIRRnet(ByVal PolTerm)

        ReDim safeHeaven(101)
        ReDim vals(101)

        Dim n As Int16
        Dim firstpositives As Int16
        Dim j As Integer
        Dim g As Double
        Dim r As Double
        Dim k As Double
        Dim Kr As String
        Dim i As Int16

        For j = 0 To YearCount - 2
            vals(j) = Val(D2(12, j).Value) * -1
        Next j

        For n = 1 To 100
            If vals(n) <> 0 Then
                firstpositives = n
            End If
        Next n

        Dim GotIt As Int16

        GotIt = 1

        r = 0
        k = 1
        g = 0
        i = 0

        Call DoSave1()
        Kr = ""

        While GotIt = 1
            r = r + k
            g = 0
            For n = 0 To firstpositives - 0
                g = vals(n) * (1 + r / 100)
                vals(n + 1) = vals(n + 1) + g
            Next n

            If vals(firstpositives) <> 0 Then
                If vals(firstpositives) >= 0 Then
                    r = r - k : k = k / 10 : i = i + 1
                End If

                If i <= 5 Then
                    Call BringFromHeaven1()
                Else
                    Kr = Str(r)
                    IRR = Mid(Kr, 1, 6) + " %"
                    Exit While
                End If
            Else
                Kr = Str(r)
                IRR = Mid(Kr, 1, 6) + "%"
                Exit While
            End If
        End While
    End Sub
    ''' <summary>
    ''' Records are read in fage order, so row order and YearCount follow age. Tax is the rate
    ''' applied to the premium capped at 100000, net premium is the premium minus that tax, and
    ''' column 12 is fmaturitysb minus net premium. Example: premium 150000 at rate 30.9 gives tax
    ''' round(100000*30.9/100)=30900 and net premium 119100.
    ''' </summary>
    Private Sub DoFinalise()

        ' Cuts D2 back to two rows; each record then adds one, so a spare row always remains for
        ' the totals.
        D2.RowCount = 2

        Dim strSQLNew As String
        Dim objConnagain As OleDbConnection
        Dim objCommandNew As OleDbCommand
        Dim objDataReaderNew As OleDbDataReader


        strSQLNew = "select * from finalcashflowcombined order by fage"
        objConnagain = New OleDbConnection(q.strConnXLDB)

        If objConnagain.State = ConnectionState.Closed Then objConnagain.Open()
        objCommandNew = New OleDbCommand(strSQLNew, objConnagain)
        objDataReaderNew = objCommandNew.ExecuteReader

        While (objDataReaderNew.Read())
            D2.Item(0, DR).Value = YearCount.ToString
            D2.Item(1, DR).Value = objDataReaderNew.Item("fage")
            D2.Item(2, DR).Value = objDataReaderNew.Item("fsa")
            D2.Item(3, DR).Value = objDataReaderNew.Item("faccsa")
            D2.Item(4, DR).Value = objDataReaderNew.Item("fncr")
            D2.Item(5, DR).Value = objDataReaderNew.Item("facr")
            D2.Item(6, DR).Value = objDataReaderNew.Item("fprm")

            Dim passvalue As Double
            Dim tax As Double
            Dim NetPremium As Double

            passvalue = CDbl(objDataReaderNew.Item("fprm"))

            If passvalue > 100000 Then passvalue = 100000

            tax = Math.Round((passvalue * Val(ComboTaxRate.Text) / 100))
            NetPremium = Math.Round(objDataReaderNew.Item("fprm") - tax)
            D2.Item(7, DR).Value = tax
            D2.Item(8, DR).Value = NetPremium
            D2.Item(9, DR).Value = objDataReaderNew.Item("fsv")
            D2.Item(10, DR).Value = objDataReaderNew.Item("floanvalue")
            D2.Item(11, DR).Value = objDataReaderNew.Item("fmaturitysb")
            D2.Item(12, DR).Value = objDataReaderNew.Item("fmaturitysb") - NetPremium

            ' The sign of this difference decides which of the two q totals receives the record's
            ' net flow; the click handler zeroes both first.
            If Convert.ToInt32(objDataReaderNew.Item("fmaturitysb").ToString()) - Convert.ToInt32(NetPremium) >= 0 Then
                q.PositiveNetCashValue = q.PositiveNetCashValue + Convert.ToDouble(objDataReaderNew.Item("fmaturitysb").ToString()) - NetPremium
            Else
                q.NegativeNetCashValue = q.NegativeNetCashValue + Convert.ToDouble(objDataReaderNew.Item("fmaturitysb").ToString()) - NetPremium
            End If

            TPrm = TPrm + objDataReaderNew.Item("fprm")
            TTaxSaving = TTaxSaving + tax
            TTax = tax
            TnetPrm = TnetPrm + NetPremium
            ' Writes this record's tax (through TTax) and net premium back by fage, so
            ' UpdateNetReceipt later finds fnetprm filled in. Every row sharing that fage is
            ' overwritten.
            Call UpdateTaxAndNet(Convert.ToInt32(objDataReaderNew.Item("fage").ToString()), NetPremium)
            TMat = TMat + objDataReaderNew.Item("fmaturitysb")
            ' Only positive net flows count toward the net receipt total.
            If (Val(D2.Item(12, DR).Value) > 0) Then
                TnetReceipt = TnetReceipt + Val(D2.Item(12, DR).Value)
            End If

            ' Only the first record sets these q values.
            If DR = 0 Then
                q.RR100Premium = TPrm
                q.NormalCoverSA = Convert.ToDouble(objDataReaderNew.Item("fncr").ToString())
                q.AccidentCoverSA = Convert.ToDouble(objDataReaderNew.Item("facr").ToString())
            End If

            DR = DR + 1
            D2.RowCount = D2.RowCount + 1
            YearCount = YearCount + 1
        End While
        ' DR now indexes the row left spare by the last RowCount increase.
        Me.D2.Item(5, DR).Value = "TOTAL"
        Me.D2.Item(6, DR).Value = TPrm.ToString()
        Me.D2.Item(7, DR).Value = TTaxSaving.ToString()
        Me.D2.Item(8, DR).Value = TnetPrm.ToString()
        Me.D2.Item(11, DR).Value = TMat.ToString()
        Me.D2.Item(12, DR).Value = TnetReceipt.ToString()

        ' CalIRR needs column 12 filled for every record, so it runs only after the loop.
        Call CalIRR(YearCount)
        Me.D2.Item(13, DR).Value = IRR

        objCommandNew.Dispose()
        objCommandNew = Nothing
        objConnagain.Close()
        objConnagain.Dispose()
        objConnagain = Nothing

        ' Must follow the loop, so that fnetprm already holds each net premium. It must also come
        ' before the next call, which reads fnetreceipt.
        Call UpdateNetReceipt()

        Call UpdateModule1RRNetOutgoAndRRNetReceipt()

        ' Blocks the UI thread for one second before returning.
        System.Threading.Thread.Sleep(1000)
    End Sub
    ''' <summary>
    ''' Copies vals into safeHeaven for indexes 0 to 99; both arrays must already be sized, as
    ''' CalIRR does with ReDim.
    ''' </summary>
    Private Sub DoSave1()
        Dim i As Int16
        For i = 0 To 99
            safeHeaven(i) = vals(i)
        Next i
    End Sub
    ''' <summary>
    ''' Net outgo sums fnetprm only for rows whose net receipt is zero, while net receipt sums
    ''' fnetreceipt over every row. Both rely on UpdateNetReceipt having run.
    ''' </summary>
    Private Sub UpdateModule1RRNetOutgoAndRRNetReceipt()
        q.RRNetOutgo = 0
        q.RRNetReceipt = 0

        Dim strSQLNew As String
        Dim objConnagain As OleDbConnection
        Dim objCommandNew As OleDbCommand
        Dim objDataReaderNew As OleDbDataReader

        strSQLNew = "select * from finalcashflowcombined"
        objConnagain = New OleDbConnection(q.strConnXLDB)

        If objConnagain.State = ConnectionState.Closed Then objConnagain.Open()
        objCommandNew = New OleDbCommand(strSQLNew, objConnagain)
        objDataReaderNew = objCommandNew.ExecuteReader

        While (objDataReaderNew.Read())

            'maturity is not applicable if netreceipt is nonzero

            If objDataReaderNew.Item("fnetreceipt") = 0 Then
                q.RRNetOutgo = q.RRNetOutgo + objDataReaderNew.Item("fnetprm")
            End If

            q.RRNetReceipt = q.RRNetReceipt + objDataReaderNew.Item("fnetreceipt")
        End While
        objCommandNew.Dispose()
        objCommandNew = Nothing
        objConnagain.Close()
        objConnagain.Dispose()
        objConnagain = Nothing
    End Sub
    ''' <summary>
    ''' Two statements share one connection. The first sets fnetreceipt to fmaturitysb minus
    ''' fnetprm, and the second zeroes any negative result, so the column is never negative.
    ''' Example: fmaturitysb 0 and fnetprm 119100 give -119100, which is stored as 0.
    ''' </summary>
    Private Sub UpdateNetReceipt()

        Dim strSQLNew As String
        Dim objConnagain As OleDbConnection
        Dim objCommandNew As OleDbCommand
        Dim objCommandNew1 As OleDbCommand


        strSQLNew = "Update finalcashflowcombined set Fnetreceipt= (fmaturitysb - fnetprm)"
        objConnagain = New OleDbConnection(q.strConnXLDB)

        If objConnagain.State = ConnectionState.Closed Then objConnagain.Open()
        objCommandNew = New OleDbCommand(strSQLNew, objConnagain)
        objCommandNew.ExecuteNonQuery()
        objCommandNew.Dispose()
        objCommandNew = Nothing

        strSQLNew = "update finalcashflowcombined set fnetreceipt = 0 where fnetreceipt < 0"
        objCommandNew1 = New OleDbCommand(strSQLNew, objConnagain)
        objCommandNew1.ExecuteNonQuery()
        objCommandNew1.Dispose()
        objCommandNew1 = Nothing

        objConnagain.Close()
        objConnagain.Dispose()
        objConnagain = Nothing

    End Sub

    ''' <summary>
    ''' OleDb parameters are positional, so they must be added in the order of the question marks:
    ''' tax, net premium, then age.
    ''' </summary>
    Private Sub UpdateTaxAndNet(ByVal Fage As Integer, ByVal TNetPremium As Double)

        Dim strSQL As String
        Dim objCommand As OleDbCommand
        Dim objConn As OleDbConnection

        strSQL = "Update finalcashflowcombined set FTaxSaved=? ,FNetPrm=? where fage=?"


        objConn = New OleDbConnection(q.strConnXLDB)

        If objConn.State = ConnectionState.Closed Then objConn.Open()
        objCommand = New OleDbCommand(strSQL, objConn)
        objCommand.Parameters.AddWithValue("@FTaxSaved", TTax)
        objCommand.Parameters.AddWithValue("@FNetPrm", TNetPremium)
        objCommand.Parameters.AddWithValue("@fage", Fage)
        objCommand.ExecuteNonQuery()
        objCommand.Dispose()
        objCommand = Nothing

        objConn.Close()
        objConn.Dispose()
        objConn = Nothing
    End Sub


End Class
