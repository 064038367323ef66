Partial Public Class AllCal

    ''' <summary>
    ''' Maturity amount whose settlement-option instalments pay Amount every year for SO years:
    ''' Amount times 1000 divided by the instalment per thousand of SettlementOption. With SO of 1
    ''' (or a term the table does not hold) the maturity is paid in one sum, so it equals Amount.
    ''' </summary>
    Public Shared Function SOcalMat(ByVal Amount As Integer, ByVal SO As Integer) As Double
        Dim Fixed_Amt As Double = SettlementOption(SO, 1)(0)
        If Fixed_Amt = 0 Then Return Amount
        Return Math.Round(Amount * 1000 / Fixed_Amt)
    End Function

    ''' <summary>
    ''' Sums the cash-flow rows that the GSF_* routines wrote into DGV (one block per policy) into
    ''' one row per age in DGVSum: year, age, the eight amount columns, and Net Received (maturity
    ''' less net premium, 0 when negative). No total row is added; the presentations total the
    ''' rows themselves.
    ''' </summary>
    Public Shared Sub DOsummary(ByRef DGV As DataGridView, ByRef DGVSum As DataGridView)
        Dim Firstyear As Integer = 0
        Dim FirstAge As Integer = 999
        Dim MaxAge As Integer = 0
        For Each row As DataGridViewRow In DGV.Rows
            If row.IsNewRow Then Continue For
            If Val(row.Cells(1).Value) > MaxAge Then MaxAge = Val(row.Cells(1).Value)
            If Val(row.Cells(1).Value) < FirstAge Then
                FirstAge = Val(row.Cells(1).Value)
                Firstyear = Val(row.Cells(0).Value)
            End If
        Next

        For AgeCount As Integer = FirstAge To MaxAge
            Dim Sums(9) As Double
            For Each row As DataGridViewRow In DGV.Rows
                If row.IsNewRow Then Continue For
                If Val(row.Cells(1).Value) = AgeCount Then
                    For Col As Integer = 2 To 9
                        Sums(Col) = Sums(Col) + Val(row.Cells(Col).Value)
                    Next
                End If
            Next
            Dim NetReceived As Double = Sums(9) - Sums(6)
            If NetReceived < 0 Then NetReceived = 0
            DGVSum.Rows.Add(Firstyear + AgeCount - FirstAge, AgeCount, Sums(2), Sums(3), Sums(4), Sums(5), Sums(6), Sums(7), Sums(8), Sums(9), NetReceived)
        Next
    End Sub

End Class
