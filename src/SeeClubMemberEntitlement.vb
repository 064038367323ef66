' Builds a club qualification table by comparing each club's fixed minimums against figures from
' the fourth record of the Futurecommsummary table. The load handler first fills four club rows in
' D1 with threshold values. It then calls ShowInGrid, which reads the whole table into D2 and sets
' the fourth-year fields. Next it copies the fourth-year values into D1's actual-value columns and
' marks each club Qualified or Not Qualified. The four buttons open a separate form for each club.
Imports gbl = Perfect_Agent_Plus.Module3.q
Imports System.Data.OleDb

Public Class SeeClubMemberEntitlement
    ''' <summary>
    ''' The fourth-year fields are filled by ShowInGrid and read back in the load handler; they stay
    ''' 0 if the table has fewer than four records.
    ''' </summary>
    Dim TotalNetLives, NetLivesIn4thYear As Integer
    Dim RenCommissionin4thYear, FYCin4thyear As Double
    Private Sub SeeClubMemberEntitlement_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Club Membership benefits 
        D1.RowCount = 5
        D1.Item(0, 0).Value = "Chairman's Club"
        D1.Item(0, 1).Value = "ZM's Club"
        D1.Item(0, 2).Value = "DM's Club"
        D1.Item(0, 3).Value = "BM's Club"
        D1.Item(1, 0).Value = "40"
        D1.Item(3, 0).Value = "130"
        D1.Item(5, 0).Value = "200000"
        D1.Item(7, 0).Value = "200000"
        D1.Item(1, 1).Value = "30"
        D1.Item(3, 1).Value = "100"
        D1.Item(5, 1).Value = "140000"
        D1.Item(7, 1).Value = "140000"
        D1.Item(1, 2).Value = "20"
        D1.Item(3, 2).Value = "80"
        D1.Item(5, 2).Value = "90000"
        D1.Item(7, 2).Value = "60000"
        D1.Item(1, 3).Value = "15"
        D1.Item(3, 3).Value = "50"
        D1.Item(5, 3).Value = "50000"
        D1.Item(7, 3).Value = "35000"
        'summary from DCFuturecommissionsummary
        ShowInGrid()
        ' Column 4 gets the fourth record's totalpolcount. Every club is compared against the same
        ' actual values.
        D1.Item(4, 0).Value = Val(D2.Item(1, 3).Value)
        D1.Item(4, 1).Value = Val(D2.Item(1, 3).Value)
        D1.Item(4, 2).Value = Val(D2.Item(1, 3).Value)
        D1.Item(4, 3).Value = Val(D2.Item(1, 3).Value)
        ' This replaces the value ShowInGrid stored with the change in totalpolcount between the
        ' third and fourth records. For example, 135 − 90 gives 45, which meets the Chairman's
        ' minimum of 40 in column 1; 135 in column 4 meets the minimum of 130 in column 3.
        NetLivesIn4thYear = Fix(Math.Round(Val(D2.Item(1, 3).Value) - Val(D2.Item(1, 2).Value)))
        D1.Item(2, 0).Value = NetLivesIn4thYear
        D1.Item(2, 1).Value = NetLivesIn4thYear
        D1.Item(2, 2).Value = NetLivesIn4thYear
        D1.Item(2, 3).Value = NetLivesIn4thYear
        D1.Item(6, 0).Value = RenCommissionin4thYear
        D1.Item(6, 1).Value = RenCommissionin4thYear
        D1.Item(6, 2).Value = RenCommissionin4thYear
        D1.Item(6, 3).Value = RenCommissionin4thYear
        D1.Item(8, 0).Value = FYCin4thyear
        D1.Item(8, 1).Value = FYCin4thyear
        D1.Item(8, 2).Value = FYCin4thyear
        D1.Item(8, 3).Value = FYCin4thyear


        ' A club is marked Not Qualified if any actual value is below its minimum. Each failing
        ' cell is selected so the shortfall is highlighted. A value equal to the minimum passes.
        For i = 0 To 0
            If Val(D1.Item(2, i).Value) < Val(D1.Item(1, i).Value) Then
                D1.Item(2, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(4, i).Value) < Val(D1.Item(3, i).Value) Then
                D1.Item(4, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(6, i).Value) < Val(D1.Item(5, i).Value) Then
                D1.Item(6, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(8, i).Value) < Val(D1.Item(7, i).Value) Then
                D1.Item(8, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
        Next
        For i = 1 To 1
            If Val(D1.Item(2, i).Value) < Val(D1.Item(1, i).Value) Then
                D1.Item(2, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(4, i).Value) < Val(D1.Item(3, i).Value) Then
                D1.Item(4, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(6, i).Value) < Val(D1.Item(5, i).Value) Then
                D1.Item(6, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(8, i).Value) < Val(D1.Item(7, i).Value) Then
                D1.Item(8, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
        Next
        For i = 2 To 2
            If Val(D1.Item(2, i).Value) < Val(D1.Item(1, i).Value) Then
                D1.Item(2, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(4, i).Value) < Val(D1.Item(3, i).Value) Then
                D1.Item(4, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(6, i).Value) < Val(D1.Item(5, i).Value) Then
                D1.Item(6, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(8, i).Value) < Val(D1.Item(7, i).Value) Then
                D1.Item(8, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
        Next
        For i = 3 To 3
            If Val(D1.Item(2, i).Value) < Val(D1.Item(1, i).Value) Then
                D1.Item(2, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(4, i).Value) < Val(D1.Item(3, i).Value) Then
                D1.Item(4, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(6, i).Value) < Val(D1.Item(5, i).Value) Then
                D1.Item(6, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
            If Val(D1.Item(8, i).Value) < Val(D1.Item(7, i).Value) Then
                D1.Item(8, i).Selected = True
                D1.Item(9, i).Value = "Not Qualified"
            End If
        Next
        ' Only rows that no check marked as failing get Qualified, so this pass must come after
        ' all the checks.
        For i = 0 To 3
            If D1.Item(9, i).Value <> "Not Qualified" Then
                D1.Item(9, i).Value = "Qualified"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads every Futurecommsummary record, in calyear order, into D2, one row per record. The
    ''' fourth record (count 3) supplies the fourth-year figures the load handler uses.
    ''' </summary>
    Private Sub ShowInGrid()
        Dim S As String
        Dim tot As Double = 0
        Dim count As Integer = 0
        S = "select * from Futurecommsummary order by calyear"
        Dim CN As New OleDb.OleDbConnection(gbl.strConnAgent)
        Try
        If CN.State = ConnectionState.Open Then CN.Close()
        CN.Open()
        ' D2 starts with 30 rows and gains one more per record read, so there are always empty
        ' rows after the data.
        D2.RowCount = 30
        Dim cmd As New OleDb.OleDbCommand(S, CN)
        Using dr As OleDbDataReader = cmd.ExecuteReader
        Do While dr.Read = True
            D2.Item(0, count).Value = dr("calyear")
            D2.Item(1, count).Value = dr("totalpolcount")

            If count = 1 Or count = 2 Or count = 3 Then TotalNetLives = TotalNetLives + dr("totalpolcount")
            If count = 3 Then NetLivesIn4thYear = dr("totalpolcount")

            D2.Item(2, count).Value = dr("ap")
            D2.Item(3, count).Value = dr("fyc")
            D2.Item(4, count).Value = dr("syc")
            D2.Item(5, count).Value = dr("subyc")
            D2.Item(6, count).Value = dr("totalreceipts")
            ' The renewal commission is the sum of the syc and subyc columns from the fourth
            ' record only.
            If count = 3 Then RenCommissionin4thYear = dr("syc") + dr("subyc")
            If count = 3 Then FYCin4thyear = dr("fyc")
            tot = tot + dr("totalreceipts")

            D2.RowCount = D2.RowCount + 1
            count = count + 1
        Loop
        End Using
        Finally
            ' The connection is closed and disposed even if reading fails, and the error still
            ' reaches the load handler.
            CN.Close()
            CN.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each button opens the form for one club. The handlers match the row order in D1: Chairman's,
    ''' ZM's, DM's, BM's.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        CLUB_CM.Show()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        CLUB_ZM.Show()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        CLUB_DM.Show()
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        CLUM_BM.Show()
    End Sub

    Private Sub D2_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub
End Class
