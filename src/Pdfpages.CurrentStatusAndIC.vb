' CurrentStatus reads every record of the InputToPresentation table and fills a grid with one row
' per record plus a final totals row, and IC turns a digit string into comma-grouped text. For
' each record, CurrentStatus builds a plan/term/premium-term label, puts the sum assured and six
' per-mode premium totals into slots 0–6 of the shared IntrCount array, and adds them to running
' totals in slots 7–13. The totals row is written after the reader and connection are closed, so
' it reflects every record read.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Module Pdfpages

    Private Sub CurrentStatus()

        ' Counts the records read, so the totals row can show how many plan rows precede it.
        Dim i As Integer = 0

        Dim ConnAgent As New OleDb.OleDbConnection(m.strConnAgent)
        If ConnAgent.State = ConnectionState.Closed Then ConnAgent.Open()
        Dim axsj As New OleDb.OleDbCommand("select * from InputToPresentation", ConnAgent)
        Dim ReadAgent As OleDb.OleDbDataReader = axsj.ExecuteReader
        While ReadAgent.Read
            i = i + 1

            ' Joining with "" makes each field a string before it is converted to Integer, so a
            ' null field becomes an empty string rather than DBNull.
            Dim PlanCode As Integer = "" & ReadAgent("PlanCode")
            Dim PolicyTerm As Integer = "" & ReadAgent("PolicyTerm")
            Dim PremiumTerm As Integer = "" & ReadAgent("PremiumTerm")
            ' Builds the grid label by joining the three numbers with slashes, e.g. 814, 20 and 15
            ' give "814/20/15".
            PlanTrmPPt = PlanCode & "/" & PolicyTerm & "/" & PremiumTerm

            IntrCount(0) = "" & ReadAgent("BaseSumAssured")

            ' Slots 1–6 each add the Base, Acc, TR and CIR amounts for one premium mode: Yly, Hly,
            ' Qly, MlyECS, MlyORD and Single, in that order.
            IntrCount(1) = CInt("" & ReadAgent("BaseYlyPremium")) + CInt("" & ReadAgent("AccYlyPremium")) + CInt("" & ReadAgent("TRYlyPremium")) + CInt("" & ReadAgent("CIRYlyPremium"))
            IntrCount(2) = CInt("" & ReadAgent("BaseHlyPremium")) + CInt("" & ReadAgent("AccHlyPremium")) + CInt("" & ReadAgent("TRHlyPremium")) + CInt("" & ReadAgent("CIRHlyPremium"))
            IntrCount(3) = CInt("" & ReadAgent("BaseQlyPremium")) + CInt("" & ReadAgent("AccQlyPremium")) + CInt("" & ReadAgent("TRQlyPremium")) + CInt("" & ReadAgent("CIRQlyPremium"))
            IntrCount(4) = CInt("" & ReadAgent("BaseMlyECSPremium")) + CInt("" & ReadAgent("AccMlyECSPremium")) + CInt("" & ReadAgent("TRMlyECSPremium")) + CInt("" & ReadAgent("CIRMlyECSPremium"))
            IntrCount(5) = CInt("" & ReadAgent("BaseMlyORDPremium")) + CInt("" & ReadAgent("AccMlyORDPremium")) + CInt("" & ReadAgent("TRMlyORDPremium")) + CInt("" & ReadAgent("CIRMlyORDPremium"))

            IntrCount(6) = CInt("" & ReadAgent("BaseSinglePremium")) + CInt("" & ReadAgent("AccSinglePremium")) + CInt("" & ReadAgent("TRSinglePremium")) + CInt("" & ReadAgent("CIRSinglePremium"))

            ' Slots 7–13 keep running totals for slots 0–6, offset by seven. They add onto
            ' whatever these slots hold when the method starts.
            IntrCount(7) = IntrCount(7) + IntrCount(0)
            IntrCount(8) = IntrCount(8) + IntrCount(1)
            IntrCount(9) = IntrCount(9) + IntrCount(2)
            IntrCount(10) = IntrCount(10) + IntrCount(3)
            IntrCount(11) = IntrCount(11) + IntrCount(4)
            IntrCount(12) = IntrCount(12) + IntrCount(5)
            IntrCount(13) = IntrCount(13) + IntrCount(6)

            ' The column order here must match the totals row added after the loop.
            DataGrid.DataGridView2.Rows.Add(PlanTrmPPt, IntrCount(0), IntrCount(1), IntrCount(2), IntrCount(3), IntrCount(4), IntrCount(5), IntrCount(6))
        End While
        ' The reader is closed before the connection it reads through is closed.
        ReadAgent.Close() : ReadAgent = Nothing
        axsj.Dispose() : axsj = Nothing
        ConnAgent.Close() : ConnAgent.Dispose() : ConnAgent = Nothing

        ' Labels the totals row with the record count, e.g. "Total: 3" after three records.
        DataGrid.DataGridView2.Rows.Add("Total: " & i, IntrCount(7), IntrCount(8), IntrCount(9), IntrCount(10), IntrCount(11), IntrCount(12), IntrCount(13))
    End Sub

    ''' <summary>
    ''' Removes spaces, then groups a digit string with the last three digits together and pairs
    ''' before them, e.g. "1234567" gives "12,34,567". Empty input gives an empty result.
    ''' </summary>
    Private Function IC(ByVal amount As String)
        Dim result As String = ""
        If amount.Length > 0 Then
            amount = Replace(amount, " ", "")
            If IsNumeric(amount) Then
                If amount.Length = 0 Then
                    result = amount
                End If
                ' One to three digits need no separator.
                If amount.Length = 1 Then
                    result = amount
                End If
                If amount.Length = 2 Then
                    result = amount
                End If
                If amount.Length = 3 Then
                    result = amount
                End If
                If amount.Length = 4 Then
                    ' Four digits, e.g. "1234" gives "1,234".
                    result = Mid(amount, 1, 1) & "," & Mid(amount, 2, 3)
                End If
                If amount.Length = 5 Then
                    result = Mid(amount, 1, 2) & "," & Mid(amount, 3, 3)
                End If
                If amount.Length = 6 Then
                    ' Six digits, e.g. "123456" gives "1,23,456".
                    result = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 3)
                End If
                If amount.Length = 7 Then
                    result = Mid(amount, 1, 2) & "," & Mid(amount, 3, 2) & "," & Mid(amount, 5, 3)
                End If
                If amount.Length = 8 Then
                    result = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 2) & "," & Mid(amount, 6, 3)
                End If
                If amount.Length = 9 Then
                    result = Mid(amount, 1, 2) & "," & Mid(amount, 3, 2) & "," & Mid(amount, 5, 2) & "," & Mid(amount, 7, 3)
                End If
                If amount.Length = 10 Then
                    result = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 2) & "," & Mid(amount, 6, 2) & "," & Mid(amount, 8, 3)
                End If
                If amount.Length = 11 Then
                    result = Mid(amount, 1, 2) & "," & Mid(amount, 3, 2) & "," & Mid(amount, 5, 2) & "," & Mid(amount, 7, 2) & "," & Mid(amount, 9, 3)
                End If
                If amount.Length = 12 Then
                    ' Twelve digits is the longest case handled, so a longer numeric string leaves
                    ' the result empty.
                    result = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 2) & "," & Mid(amount, 6, 2) & "," & Mid(amount, 8, 2) & "," & Mid(amount, 10, 3)
                End If
            Else
                ' Text that is not numeric comes back with only its spaces removed.
                result = amount
            End If
        End If
        Return result
    End Function

End Module
