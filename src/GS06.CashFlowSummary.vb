' Builds a per-age summary of cash-flow rows and computes an internal rate of return for the GS06
' form. SummariseGSCashFlowTable clears the summary table, then Dosummarising walks the cash-flow
' rows in age order and adds up each age's rows. It recomputes tax saved and net outgo from each
' group's total premium and inserts one row per age through WriteGSCashFlowSummary. irrx
' separately loads values from D1 into the shared ele array and raises a trial rate until the
' compounded end value crosses zero, restoring ele from savedEle before each trial. Each database
' step opens and closes its own connection from gbl.strConnXLDB.
Imports gbl = Perfect_Agent_Plus.Module3.q
Imports System.Data.OleDb

Partial Public Class GS06
   Inherits System.Windows.Forms.Form

   Private Sub Dosummarising()
      Dim pc As String
      Dim gs1age As Integer, gs1Planyears As Integer, gs1nrc As Double, gs1arc As Double, _
               gs1ylyprm As Double, gs1taxsaved As Double, gs1netoutgo As Double, gs1cashoptionamount As Double, gs1matamt As Double, gs1netreceipt As Double
      ' Stays "Y" until the first row is read, so that row seeds the first group instead of
      ' closing one. After the loop it tells whether any group is still unwritten.
      Dim ts As String = "Y"
      gs1age = 0 : gs1Planyears = 0 : gs1nrc = 0 : gs1arc = 0 : gs1ylyprm = 0 : gs1taxsaved = 0 : gs1netoutgo = 0 : gs1cashoptionamount = 0 : gs1netreceipt = 0 : gs1matamt = 0
      ' Ordering by age keeps rows of one age consecutive, which the grouping needs, because a
      ' group ends only when a row's age differs from the previous row's.
      pc = "select * from Gscashflowtable order by GS1age"
      ' This connection and its reader stay open while WriteGSCashFlowSummary opens a further
      ' connection for each group it writes.
      Dim rn As OleDbConnection = New OleDbConnection(gbl.strConnXLDB)
      Dim tax As Double, ylyprm As Double
      If rn.State = ConnectionState.Closed Then rn.Open()
      Dim rcom As OleDbCommand = New OleDbCommand(pc, rn)
      Dim rread As OleDbDataReader = rcom.ExecuteReader()
      While (rread.Read() = True)
         If ts = "Y" Then
            ts = "N"
            gs1age = rread("GS1age")
            gs1Planyears = rread("GS1PlanYears")
            gs1nrc = Val(rread("GS1NRC"))
            gs1arc = Val(rread("GS1ARC"))
            gs1ylyprm = Val(rread("GS1YLYPrm"))
            gs1taxsaved = Val(rread("GS1TaxSaved"))
            gs1netoutgo = Val(rread("GS1Netoutgo"))
            gs1matamt = Val(rread("GS1MatAmt"))
            gs1cashoptionamount = Val(rread("GS1CashOptionAmount"))
            gs1netreceipt = gs1matamt - gs1netoutgo
         ElseIf gs1age <> rread("gs1age") Then
            ' On an age change, the group's summed tax saved and net outgo are replaced. The
            ' premium total is capped at 100000 and taxed at gbl.TaxOption percent, using
            ' Math.Round's default banker's rounding. For example, a premium total of 150000 with
            ' TaxOption "30" gives tax 30000 and net outgo 120000.
            ylyprm = gs1ylyprm
            If ylyprm > 100000 Then ylyprm = 100000
            tax = Math.Round(ylyprm * Val(gbl.TaxOption) / 100)
            gs1taxsaved = tax : gs1netoutgo = gs1ylyprm - tax
            gs1netreceipt = gs1matamt - gs1netoutgo

            WriteGSCashFlowSummary(gs1age,
                    gs1Planyears, gs1nrc, gs1arc, gs1ylyprm, gs1taxsaved, gs1netoutgo, gs1matamt, gs1cashoptionamount, gs1netreceipt)
            ' The current row starts the next group, and its plan years value stands for the whole
            ' group.
            gs1age = rread("GS1age")
            gs1Planyears = rread("GS1PlanYears")
            gs1nrc = Val(rread("GS1NRC"))
            gs1arc = Val(rread("GS1ARC"))
            gs1ylyprm = Val(rread("GS1YLYPrm"))
            gs1taxsaved = Val(rread("GS1TaxSaved"))
            gs1netoutgo = Val(rread("GS1Netoutgo"))
            gs1matamt = Val(rread("GS1MatAmt"))
            gs1cashoptionamount = Val(rread("GS1CashOptionAmount"))
            gs1netreceipt = gs1matamt - gs1netoutgo
         Else
            ' Same age as the previous row, so this row's amounts are added into the running
            ' totals.
            gs1nrc = gs1nrc + Val(rread("GS1NRC"))
            gs1ARC = gs1ARC + Val(rread("GS1ARC"))
            gs1ylyprm = gs1ylyprm + Val(rread("gs1ylyprm"))
            gs1taxsaved = gs1taxsaved + Val(rread("gs1taxsaved"))
            gs1netoutgo = gs1netoutgo + Val(rread("GS1Netoutgo"))
            gs1matamt = gs1matamt + Val(rread("GS1MatAMt"))
            gs1netreceipt = gs1matamt - gs1netoutgo
            gs1cashoptionamount = gs1cashoptionamount + Val(rread("GS1CashOptionAmount"))
         End If
      End While
      ' The last group is written here, after the loop. On an empty table nothing is
      ' written.
      If ts = "N" Then
         ' Same cap-and-tax step as inside the loop; the two copies must change together.
         ylyprm = gs1ylyprm
         If ylyprm > 100000 Then ylyprm = 100000
         tax = Math.Round(ylyprm * Val(gbl.TaxOption) / 100)
         gs1taxsaved = tax : gs1netoutgo = gs1ylyprm - tax
         gs1netreceipt = gs1matamt - gs1netoutgo
         WriteGSCashFlowSummary(gs1age, _
                    gs1Planyears, gs1nrc, gs1ARC, gs1ylyprm, gs1taxsaved, gs1netoutgo, gs1matamt, gs1cashoptionamount, gs1netreceipt)
      End If
      rn.Close() : rn.Dispose() : rn = Nothing
      rcom.Dispose() : rcom = Nothing

   End Sub
   Private Sub irrx()
      Dim x1 As Double, lc As Integer, i1 As Integer, y As Double
      Dim ix As Double, i2 As Integer, s1 As Integer, lr As Integer
      Dim end1 As Integer
      xIrr = 0
      ' ele and savedEle get lr + 2 slots. Slots 0 to lr - 1 hold row values, and slot lr starts
      ' at 0 and receives the compounded end value.
      lr = D1.RowCount : ReDim ele(lr + 1) : ReDim savedEle(lr + 1)
      lc = 0
      ' Each row's value at index 7 of D1 is taken with its sign flipped; Val turns non-numeric
      ' text into 0.
      For lc = 0 To D1.RowCount - 1
         ele(lc) = Val(D1(7, lc).Value) * -1
      Next
      'calculate irr
      i1 = 1 : x1 = 0.0# : y = 1.0#
      ' Runs before any trial, because the compounding loop overwrites ele in place and Restore
      ' copies savedEle back over it.
      Call Dosave(lr)
      s1 = 0 : end1 = lr : ix = 0.0 : i2 = 0
      'x1 is the rate of return to be computed.
      Do While i1 = 1
         x1 = x1 + y
         ix = 0.0
         s1 = -1
         ' Each slot is compounded at x1 percent into the next, so ele(end1) ends as the future
         ' value. With -100 then 121 at index 7, ele is 100, -121, 0. At rate 20, slot 1 becomes
         ' -1 and slot 2 becomes -1.2, so the rate keeps rising.
         Do While s1 < end1 - 1
            s1 = s1 + 1
            ix = ele(s1) * (1.0# + x1 / 100.0#)
            ele(s1 + 1) = ele(s1 + 1) + ix
         Loop

         ' An end value of exactly zero ends the search with the current rate. A negative value
         ' falls through to Restore with the step unchanged.
         If ele(end1) <> 0 Then
            ' A positive end value means the rate overshot, so x1 steps back and the step shrinks
            ' tenfold.
            If ele(end1) >= 0 Then
               'go down with x1 and find lowest end-point
               x1 = x1 - y : y = y / 10 : i2 = i2 + 1
            End If
            ' i2 counts overshoots. After the sixth one, the search stops with x1 at the last rate
            ' that did not overshoot.
            If i2 <= 5 Then
               Call Restore(lr)
            Else
               xIrr = x1
               txtIrr.Text = Math.Round(xIrr, 2).ToString() & "%"
               Exit Sub
            End If
         Else
            xIrr = x1
            txtIrr.Text = Math.Round(xIrr, 2).ToString() & "%"
            Exit Sub
         End If
      Loop
   End Sub
   Private Sub NetCash()
      Return
   End Sub
   ''' <summary>
   ''' Copies savedEle back into ele for slots 0 to lc. Called with lr, this covers every slot the
   ''' compounding loop writes.
   ''' </summary>
   Private Sub Restore(ByVal lc)
      Dim le As Integer = -1
      Do While le < lc
         le = le + 1
         ele(le) = savedEle(le)
      Loop
   End Sub
   ''' <summary>
   ''' Old summary rows are deleted first, so the rows Dosummarising inserts are the only ones left.
   ''' </summary>
   Private Sub SummariseGSCashFlowTable()

      Dim pc As String = "delete from Gscashflowtablesummary"
      Dim ccon10 As OleDbConnection = New OleDbConnection(gbl.strConnXLDB)
      If ccon10.State = ConnectionState.Closed Then ccon10.Open()
      Dim ccom10 As OleDbCommand = New OleDbCommand(pc, ccon10)
      ccom10.ExecuteNonQuery()
      ccon10.Close() : ccon10.Dispose() : ccon10 = Nothing
      ccom10.Dispose() : ccom10 = Nothing
      Call Dosummarising()

   End Sub
   ''' <summary>
   ''' The parameters are untyped, so any value is accepted and turned into a string with CStr
   ''' before binding.
   ''' </summary>
   Private Sub WriteGSCashFlowSummary(ByVal GS1Age, ByVal GS1planyears, ByVal GS1NRC,
                ByVal GS1ARC, ByVal GS1YLYPRM, ByVal GS1TaxSaved, ByVal GS1Netoutgo, ByVal GS1MatAmt, _
                 ByVal GS1CashOptionAmount, ByVal Gs1netreceipt)

      Dim pc As String
      pc = "insert into  Gscashflowtablesummary " _
      & "(gs1age, gs1planyears,  gs1nrc, " _
      & "gs1arc,gs1ylyprm, gs1taxsaved, gs1netoutgo, gs1matamt, gs1cashoptionamount, gs1dateofquot) " _
      & "values(?,?,?,?,?,?,?,?,?,?)"
      Dim rn As OleDbConnection = New OleDbConnection(gbl.strConnXLDB)
      If rn.State = ConnectionState.Closed Then rn.Open()
      Dim rcom As OleDbCommand = New OleDbCommand(pc, rn)
      ' OleDb binds the ? placeholders by position, so this array's order must follow the column
      ' list above.
      For Each v As Object In New Object() {GS1Age, GS1planyears, GS1NRC, GS1ARC, GS1YLYPRM, GS1TaxSaved, GS1Netoutgo, GS1MatAmt, GS1CashOptionAmount, Gs1netreceipt}
         rcom.Parameters.AddWithValue("?", CStr(v))
      Next
      rcom.ExecuteNonQuery()
      rn.Close() : rn.Dispose() : rn = Nothing
      rcom.Dispose() : rcom = Nothing

   End Sub

   Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

   End Sub

   Private Sub Label42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label42.Click

   End Sub
End Class
