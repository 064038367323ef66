' Recalculates the term of plan 149 policies in TempPolMaster as soon as the form loads, then
' closes the form. Load gathers matching policy numbers into a 1-based array. FindEndowmentTerm
' then tries candidate terms for each policy until a computed premium lands near the stored one,
' and writes one grid row per policy marked OK or prob. UpdatePolicyMasterWithEndTerm walks those
' rows, so it must run after the search: OK rows get the found term as Term and PPT, and prob rows
' are deleted. The grid D1 and the row counter DR are the state the steps share.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Perfect_Agent_Plus.PerFectNew

Public Class FindEndTermIn149
    ''' <summary>
    ''' Number of policy numbers stored, which is also the highest used index, since index 0 stays
    ''' unused.
    ''' </summary>
    Dim ArCtr As Integer
    ''' <summary>
    ''' Policy numbers to examine, held at indices 1 to ArCtr.
    ''' </summary>
    Dim Plan149Policies() As String
    ''' <summary>
    ''' Index of the next grid row to fill; after the search it equals the number of rows written.
    ''' </summary>
    Dim DR As Integer
    Private Sub FindEndTermIn149_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ArCtr = 0
        DR = 0
        ' The grid starts with two rows and each written row adds one, so RowCount stays at DR +
        ' 2, which the update step relies on.
        D1.RowCount = 2
        ReDim Plan149Policies(10001)
        Dim i As Integer
        For i = 0 To 9999
            Plan149Policies(i) = ""
        Next

        Dim str As String
        str = "select * from TempPolMaster where PlanNo='149' and DownloadType='3'"
        Dim cn As New OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cm As OleDbCommand = New OleDbCommand(str, cn)
        Dim dr1 As OleDbDataReader = cm.ExecuteReader
        Do While dr1.Read()
            If Val((100 - dr1.Item("Term")).ToString()) + dr1("Term") > 75 Then
                ' The counter is raised before the store, so the first policy lands at index 1, as
                ' the loop in FindEndowmentTerm expects.
                ArCtr = ArCtr + 1
                Plan149Policies(ArCtr) = dr1("PolicyNo")
            End If
        Loop
        cm.Dispose()
        cm = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
        ' The search must fill the grid before the update step reads it.
        FindEndowmentTerm()
        UpdatePolicyMasterWithEndTerm()
    End Sub


    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click

    End Sub
    Private Sub InsertNewTerm(ByVal PolNo As String, ByVal newterm As Integer)
        Dim sql As String
        ' The term is an Integer joined into the text, while the policy number goes through the
        ' positional ? parameter; the same value becomes both Term and PPT.
        sql = "update TempPolMaster set " & " Term =" & newterm & ", PPT =" & newterm & " where PolicyNo=?"
        Dim cn As New OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cm As OleDbCommand = New OleDbCommand(sql, cn)
        cm.Parameters.AddWithValue("?", If(PolNo, ""))
        cm.ExecuteNonQuery()
        cm.Dispose()
        cm = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' VB names ignore case, so the local reader dr hides the field DR, and Me.DR is used for the
    ''' row counter; one connection serves every policy, with a fresh command and reader each time.
    ''' </summary>
    Private Sub FindEndowmentTerm()
        Dim i As Integer = 0
        Dim cn As OleDbConnection = New OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Do While i < ArCtr
            ' i is raised first, so indices 1 to ArCtr are read.
            i = i + 1
            Dim sql As String
            sql = "select * from TempPolMaster where PolicyNo=?"
            Dim cm As OleDbCommand = New OleDbCommand(sql, cn)
            cm.Parameters.AddWithValue("?", If(Plan149Policies(i), ""))
            Dim dr As OleDbDataReader = cm.ExecuteReader
            dr.Read()
            Dim NewTerm1 As String
            ' NewTerm1 holds 100 minus the stored term as text; for example, Term 60 gives "40".
            NewTerm1 = (100 - dr!Term).ToString()
            If Not (Val(NewTerm1) + dr!Term < 76) Then
                Dim SumA, Prm, Rate1 As Double
                Dim Loanterm As String
                Dim Mode1 As String
                SumA = dr!SumA
                Prm = dr!Premium
                If IsDBNull(dr!Mode) = False Then
                    Mode1 = Mid(Trim(dr!Mode), 1, 1)
                    ' Starts one below the first candidate, because the loop raises it before use.
                    Loanterm = "04"
                    Dim ProperTerm As Boolean
                    ProperTerm = False
                    Rate1 = 0.0
                    ' Tries candidates from 05 upward while candidate plus NewTerm1 stays under
                    ' 75; with NewTerm1 40 that is 05 through 35, and a failed search leaves
                    ' Loanterm at 35.
                    Do While Not ProperTerm And Val(Loanterm) + Val(NewTerm1) < 75
                        Loanterm = CStr(Val(Loanterm) + 1)
                        ' Keeps two digits so the key below has a fixed-width tail.
                        If Loanterm.Length < 2 Then Loanterm = "0" & Loanterm
                        Dim q1 As String
                        ' The key joins the two texts; for example, "40" and "05" give 4005, which
                        ' is passed to u.GetPrmRate149 before TPrate is read back.
                        q1 = NewTerm1 & Loanterm
                        u.GetPrmRate149(Val(q1))
                        Dim TPrate As Double = u.NewSystemTPRate
                        Dim Loading, EMR As Double
                        Loading = 0.0
                        EMR = 0.0
                        ' Mode Y takes 3 percent off the rate, H takes 1.5 percent, and any other
                        ' mode takes nothing.
                        If Mode1 <> "Y" Then
                            If Mode1 = "H" Then
                                Loading = 1.5
                            Else
                                Loading = 0.0
                            End If
                        Else
                            Loading = 3
                        End If
                        ' Above 500000, the first 500000 is charged at Rate1 and the rest at Rate1
                        ' less Rate2, which shrinks as the candidate term grows.
                        If SumA > 500000 Then
                            Dim SumA1, SumA2 As Double
                            SumA1 = 500000
                            SumA2 = SumA - 500000
                            EMR = 0.0
                            ' Bands: under 300000 none, under 500000 1.0, under 1000000 1.5,
                            ' otherwise 1.75, subtracted from the rate per thousand.
                            If SumA >= 300000 And SumA < 500000 Then
                                EMR = 1.0
                            ElseIf SumA >= 500000 And SumA < 1000000 Then
                                EMR = 1.5
                            ElseIf SumA >= 1000000 Then
                                EMR = 1.75
                            End If
                            Rate1 = TPrate - (TPrate * Loading / 100) - EMR
                            Dim Rate11 As Double = (SumA1 * Rate1) / 1000
                            Dim Rate2 As Double = 0.0
                            If Val(Loanterm) < 10 Then
                                Rate2 = 2.25
                            ElseIf Val(Loanterm) >= 10 And Val(Loanterm) < 15 Then
                                Rate2 = 1.5
                            ElseIf Val(Loanterm) >= 15 And Val(Loanterm) < 20 Then
                                Rate2 = 1.25
                            ElseIf Val(Loanterm) >= 20 And Val(Loanterm) < 25 Then
                                Rate2 = 1.15
                            ElseIf Val(Loanterm) >= 25 Then
                                Rate2 = 1.0
                            End If
                            ' Example: SumA 600000, Rate1 50 and term 05 give 25000 + 100000 ×
                            ' 47.75 / 1000 = 29775 a year, or 14888 half-yearly after rounding.
                            Dim Rate12 As Double = (SumA2 * (Rate1 - Rate2)) / 1000
                            Rate1 = Rate12 + Rate11

                            ' The yearly amount is split into instalments: H by 2, Q by 4, every
                            ' other mode by 12, each rounded to a whole number.
                            If Mode1 = "Y" Then
                                Rate1 = System.Math.Round(Rate1 + 0.0)
                            ElseIf Mode1 = "H" Then
                                Rate1 = System.Math.Round(Rate1 / 2)
                            ElseIf Mode1 = "Q" Then
                                Rate1 = System.Math.Round(Rate1 / 4)
                            Else
                                Rate1 = System.Math.Round(Rate1 / 12)
                            End If
                        Else
                            EMR = 0.0
                            If SumA >= 300000 And SumA < 500000 Then
                                EMR = 1.0
                            ElseIf SumA >= 500000 And SumA < 1000000 Then
                                EMR = 1.5
                            ElseIf SumA >= 1000000 Then
                                EMR = 1.75
                            End If
                            Rate1 = TPrate - (TPrate * Loading / 100) - EMR
                            ' Up to 500000, the whole sum uses the single rate per thousand.
                            Rate1 = ((Rate1 * SumA) / 1000)
                            If Mode1 = "Y" Then
                                Rate1 = System.Math.Round(Rate1 + 0.0)
                            ElseIf Mode1 = "H" Then
                                Rate1 = System.Math.Round(Rate1 / 2)
                            ElseIf Mode1 = "Q" Then
                                Rate1 = System.Math.Round(Rate1 / 4)
                            Else
                                Rate1 = System.Math.Round(Rate1 / 12)
                            End If
                        End If
                        ' Accepts a result within 25 of the stored premium, bounds excluded; for
                        ' Prm 1000, results from 976 to 1024 match.
                        If Rate1 = Prm Or (Rate1 > (Prm - 25) And Rate1 < (Prm + 25)) Then
                            ' Setting ProperTerm ends the search at the first matching term.
                            ProperTerm = True
                            ' Columns: policy, plan, start day, month, year, NewTerm1, old term,
                            ' found term, mode, sum, premium, status.
                            D1.Item(0, Me.DR).Value = dr!PolicyNo
                            D1.Item(1, Me.DR).Value = dr!PlanNo
                            D1.Item(2, Me.DR).Value = dr!DOCdd
                            D1.Item(3, Me.DR).Value = dr!DOCmm
                            D1.Item(4, Me.DR).Value = dr!DOCyy
                            D1.Item(5, Me.DR).Value = NewTerm1
                            D1.Item(6, Me.DR).Value = dr!Term
                            D1.Item(7, Me.DR).Value = Loanterm
                            D1.Item(8, Me.DR).Value = Mode1
                            D1.Item(9, Me.DR).Value = dr!SumA
                            D1.Item(10, Me.DR).Value = dr!Premium
                            D1.Item(11, Me.DR).Value = "OK"
                            D1.RowCount = D1.RowCount + 1
                            Me.DR = Me.DR + 1
                        End If
                    Loop
                    ' Only a search that ends without a match writes a "prob" row, so that policy
                    ' is deleted by the update step.
                    If Not ProperTerm Then
                        D1.Item(0, Me.DR).Value = dr!PolicyNo
                        D1.Item(1, Me.DR).Value = dr!PlanNo
                        D1.Item(2, Me.DR).Value = dr!DOCdd
                        D1.Item(3, Me.DR).Value = dr!DOCmm
                        D1.Item(4, Me.DR).Value = dr!DOCyy
                        D1.Item(5, Me.DR).Value = NewTerm1
                        D1.Item(6, Me.DR).Value = dr!Term
                        D1.Item(7, Me.DR).Value = Loanterm
                        D1.Item(8, Me.DR).Value = Mode1
                        D1.Item(9, Me.DR).Value = dr!SumA
                        D1.Item(10, Me.DR).Value = dr!Premium
                        D1.Item(11, Me.DR).Value = "prob"
                        D1.RowCount = D1.RowCount + 1
                        Me.DR = Me.DR + 1
                    End If

                Else
                    ' A policy with a null Mode is skipped, and the search goes on with the next
                    ' policy.
                End If
            Else
                ' Reached when the term test fails; the jump leaves the loop, so no later policy
                ' in the array is examined.
                dr.Close()
                cm.Dispose()
                GoTo NoMode
            End If
            ' Each policy's reader and command are released before the next policy is read.
            dr.Close()
            cm.Dispose()
        Loop
NoMode:
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
    Private Sub UpdatePolicyMasterWithEndTerm()
        Dim i As Integer = 0
        Dim Mx As Integer
        ' Mx is the last written row: n rows leave RowCount at n + 2, so Mx = n - 1.
        Mx = D1.RowCount - 3
        ' The test sits at the bottom, so row 0 is handled even when no row was written and Mx is
        ' -1.
        Do
            ' Any status other than OK removes the policy; OK rows store the found term from
            ' column 7.
            If D1.Item(11, i).Value <> "OK" Then
                DeleteMaster(D1.Item(0, i).Value)
            Else
                InsertNewTerm(D1.Item(0, i).Value, Val(D1.Item(7, i).Value))
            End If
            i = i + 1
        Loop Until i > Mx
        MsgBox("Total Downloding Complete", MsgBoxStyle.Information, strCompany)
        ' The form closes itself once the update ends, so all the work happens during load.
        Me.Close()
    End Sub
    Private Sub DeleteMaster(ByVal PolNO)
        Dim q1 As String
        q1 = "delete from TempPolMaster where PolicyNo=?"
        Dim cn As OleDbConnection = New OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cm As OleDbCommand = New OleDbCommand(q1, cn)
        ' PolNO is untyped and is turned into a string for the ? parameter.
        cm.Parameters.AddWithValue("?", Convert.ToString(PolNO))
        cm.ExecuteNonQuery()
        cm.Dispose()
        cm = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
End Class
