' A Windows Forms plan screen that maps numeric strings to one-character codes, reads allocation
' values from an OleDb database and reacts to control events. Button13 runs ddd, which asks
' allocation803 for a value. allocation803 picks a column by mode and index, and DFirst reads it
' through the shared connection string m.strConnAgent. Any failure along that path comes back as
' an empty string or Nothing rather than an exception. The combo boxes trigger TPRate, and the
' pension option copies maturity, age and term into the PenOpt form before showing it.
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the decimal strings "0" through "100" to a single character. "0" to "25" give "A" to
    ''' "Z", "26" to "51" give "a" to "z", and "52" to "100" give the accented characters listed.
    ''' Matching is exact string equality, so "007", " 5", "101" or Nothing all return "".
    ''' </summary>
    Private Function Null(ByVal A As String) As String
        Dim RetVal As String
        RetVal = ""
        ' Each test is a separate If rather than ElseIf, so all 101 comparisons run on every call.
        ' The keys are distinct, so at most one assignment happens.
        If A = "0" Then
            RetVal = "A"
        End If
        If A = "1" Then
            RetVal = "B"
        End If
        If A = "2" Then
            RetVal = "C"
        End If
        If A = "3" Then
            RetVal = "D"
        End If
        If A = "4" Then
            RetVal = "E"
        End If
        If A = "5" Then
            RetVal = "F"
        End If
        If A = "6" Then
            RetVal = "G"
        End If
        If A = "7" Then
            RetVal = "H"
        End If
        If A = "8" Then
            RetVal = "I"
        End If
        If A = "9" Then
            RetVal = "J"
        End If
        If A = "10" Then
            RetVal = "K"
        End If
        If A = "11" Then
            RetVal = "L"
        End If
        If A = "12" Then
            RetVal = "M"
        End If
        If A = "13" Then
            RetVal = "N"
        End If
        If A = "14" Then
            RetVal = "O"
        End If
        If A = "15" Then
            RetVal = "P"
        End If
        If A = "16" Then
            RetVal = "Q"
        End If
        If A = "17" Then
            RetVal = "R"
        End If
        If A = "18" Then
            RetVal = "S"
        End If
        If A = "19" Then
            RetVal = "T"
        End If
        If A = "20" Then
            RetVal = "U"
        End If
        If A = "21" Then
            RetVal = "V"
        End If
        If A = "22" Then
            RetVal = "W"
        End If
        If A = "23" Then
            RetVal = "X"
        End If
        If A = "24" Then
            RetVal = "Y"
        End If
        If A = "25" Then
            RetVal = "Z"
        End If
        If A = "26" Then
            RetVal = "a"
        End If
        If A = "27" Then
            RetVal = "b"
        End If
        If A = "28" Then
            RetVal = "c"
        End If
        If A = "29" Then
            RetVal = "d"
        End If
        If A = "30" Then
            RetVal = "e"
        End If
        If A = "31" Then
            RetVal = "f"
        End If
        If A = "32" Then
            RetVal = "g"
        End If
        If A = "33" Then
            RetVal = "h"
        End If
        If A = "34" Then
            RetVal = "i"
        End If
        If A = "35" Then
            RetVal = "j"
        End If
        If A = "36" Then
            RetVal = "k"
        End If
        If A = "37" Then
            RetVal = "l"
        End If
        If A = "38" Then
            RetVal = "m"
        End If
        If A = "39" Then
            RetVal = "n"
        End If
        If A = "40" Then
            RetVal = "o"
        End If
        If A = "41" Then
            RetVal = "p"
        End If
        If A = "42" Then
            RetVal = "q"
        End If
        If A = "43" Then
            RetVal = "r"
        End If
        If A = "44" Then
            RetVal = "s"
        End If
        If A = "45" Then
            RetVal = "t"
        End If
        If A = "46" Then
            RetVal = "u"
        End If
        If A = "47" Then
            RetVal = "v"
        End If
        If A = "48" Then
            RetVal = "w"
        End If
        If A = "49" Then
            RetVal = "x"
        End If
        If A = "50" Then
            RetVal = "y"
        End If
        If A = "51" Then
            RetVal = "z"
        End If
        ' From here the outputs are non-ASCII characters, so anything storing or comparing them
        ' needs an encoding that keeps them.
        If A = "52" Then
            RetVal = "ž"
        End If
        If A = "53" Then
            RetVal = "Ÿ"
        End If
        If A = "54" Then
            RetVal = "À"
        End If
        If A = "55" Then
            RetVal = "Á"
        End If
        If A = "56" Then
            RetVal = "Â"
        End If
        If A = "57" Then
            RetVal = "Ã"
        End If
        If A = "58" Then
            RetVal = "Ä"
        End If
        If A = "59" Then
            RetVal = "Å"
        End If
        If A = "60" Then
            RetVal = "Ç"
        End If
        If A = "61" Then
            RetVal = "È"
        End If
        If A = "62" Then
            RetVal = "É"
        End If
        If A = "63" Then
            RetVal = "Ê"
        End If
        If A = "64" Then
            RetVal = "Ë"
        End If
        If A = "65" Then
            RetVal = "Ì"
        End If
        If A = "66" Then
            RetVal = "Í"
        End If
        If A = "67" Then
            RetVal = "Î"
        End If
        If A = "68" Then
            RetVal = "Ï"
        End If
        If A = "69" Then
            RetVal = "Ò"
        End If
        If A = "70" Then
            RetVal = "Ó"
        End If
        If A = "71" Then
            RetVal = "Ô"
        End If
        If A = "72" Then
            RetVal = "Õ"
        End If
        If A = "73" Then
            RetVal = "Ö"
        End If
        If A = "74" Then
            RetVal = "Ù"
        End If
        If A = "75" Then
            RetVal = "Ú"
        End If
        If A = "76" Then
            RetVal = "Û"
        End If
        If A = "77" Then
            RetVal = "Ü"
        End If
        If A = "78" Then
            RetVal = "à"
        End If
        If A = "79" Then
            RetVal = "á"
        End If
        If A = "80" Then
            RetVal = "â"
        End If
        If A = "81" Then
            RetVal = "ã"
        End If
        If A = "82" Then
            RetVal = "ä"
        End If
        If A = "83" Then
            RetVal = "å"
        End If
        If A = "84" Then
            RetVal = "è"
        End If
        If A = "85" Then
            RetVal = "é"
        End If
        If A = "86" Then
            RetVal = "ê"
        End If
        If A = "87" Then
            RetVal = "ë"
        End If
        If A = "88" Then
            RetVal = "ì"
        End If
        If A = "89" Then
            RetVal = "í"
        End If
        If A = "90" Then
            RetVal = "î"
        End If
        If A = "91" Then
            RetVal = "ï"
        End If
        If A = "92" Then
            RetVal = "ò"
        End If
        If A = "93" Then
            RetVal = "ó"
        End If
        If A = "94" Then
            RetVal = "ô"
        End If
        If A = "95" Then
            RetVal = "õ"
        End If
        If A = "96" Then
            RetVal = "ö"
        End If
        If A = "97" Then
            RetVal = "ù"
        End If
        If A = "98" Then
            RetVal = "ú"
        End If
        If A = "99" Then
            RetVal = "û"
        End If
        If A = "100" Then
            RetVal = "ü"
        End If
        ' Assigning to the function name sets the return value; RetVal is still "" when no key
        ' matched.
        Null = RetVal
    End Function

    Private Sub ComboFor834_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFor834.SelectedIndexChanged
        ' Unlike the other combo handlers, this one recalculates only when a plan has been
        ' entered.
        If txtPlan.Text <> "" Then
            Call TPRate()
        End If
    End Sub
    Private Sub ddd()
        ' Works out a first-year figure FP and a rate for a fixed index, mode and last age. The
        ' results stay in locals, so calling it has no effect beyond the database read in
        ' allocation803.
        Dim Rate, FP, PP, DPF As Double
        Dim lastAg As Integer
        lastAg = 8
        Rate = 0
        PP = 0
        FP = 0
        Dim mode As String
        mode = "Single"
        Dim i As Integer
        ' The index is fixed at 18, so only the i >= 5 branch below is taken.
        i = 18


        ' Index 0 gives 1200 and index 1 gives 840. Index 2 to 4 compound 70 per month by 3% per
        ' step, so i = 2 gives 70 × 1.0609 × 12 ≈ 891.16. A negative index matches no branch and
        ' leaves FP at 0.
        If i = 0 Then
            FP = 1200
        ElseIf i = 1 Then
            FP = 840
        ElseIf i > 1 And i < 5 Then
            FP = 70 * (1.03 ^ i) * 12
        ElseIf i >= 5 Then
            ' For i = 18 this is 52.17 × 1.03^18 (≈ 1.7024) × 12 ≈ 1065.79.
            FP = 52.17 * (1.03 ^ i) * 12
        End If
        ''only in base 1200 case
        Dim alloc As Object = allocation803(i, "802Allocation", mode)
        ' DFirst reports no row, a null or a failure as "", and allocation803 returns Nothing
        ' after an exception. Both are skipped here, so PP stays 0.
        If alloc IsNot Nothing AndAlso alloc.ToString() <> "" Then
            PP = alloc
        End If
        ''only in base 1200 case
        If (mode <> "Single") And Val(lastAg) <= 4 And i = Val(lastAg) - 1 Then
            ' This branch applies only outside Single mode, when lastAg is at most 4 and the index
            ' is exactly one below it.
            Select Case i
                Case 0
                    ' A DPF above 25000 takes the lower percentage. At i = 0, 30000 gives 1800
                    ' while 20000 gives 3000.
                    Rate = If(DPF > 25000, 0.06 * DPF, 0.15 * DPF)
                Case 1
                    Rate = If(DPF > 25000, 0.04 * DPF, 0.075 * DPF)
                Case 2
                    Rate = If(DPF > 25000, 0.03 * DPF, 0.05 * DPF)
                Case 3
                    Rate = If(DPF > 25000, 0.02 * DPF, 0.03 * DPF)
            End Select
        ElseIf Not (mode <> "Single" And i > Val(lastAg) - 1) Then
            ' Single mode always lands here, because the inner condition is False and its negation
            ' True, so only Rate is cleared.
            Rate = 0

        Else
            ' Reached only outside Single mode when the index is past lastAg − 1. Here the
            ' allocation read earlier is discarded too.
            Rate = 0
            PP = 0
        End If

    End Sub
    ''' <summary>
    ''' Chooses a column of the given table and returns its first value through DFirst. Single mode
    ''' reads "Sng". Otherwise index 0 reads "Reg1", 1 to 4 read "Reg25", and every other index,
    ''' negatives included, reads "RegSub".
    ''' </summary>
    Public Function allocation803(ByVal i As Integer, ByVal table As String, ByVal mode As String)
        Dim formerrors As Boolean = False
        Dim formcompleted As Boolean = False
        Dim RetVal As Object = Nothing
        Try
            If mode = "Single" Then
                RetVal = DFirst("Sng", table)
            Else
                If i <> 0 Then
                    ' The If operator evaluates only the chosen branch, so exactly one query runs.
                    RetVal = If(i >= 1 And i <= 4, DFirst("Reg25", table), DFirst("RegSub", table))
                Else
                    RetVal = DFirst("Reg1", table)
                End If
            End If
        Catch ex As Exception
            ' If an exception is caught, the return value is never assigned, so the caller
            ' receives Nothing rather than "".
            formerrors = True
        Finally
            If formerrors = False Then
                formcompleted = False
                ' The return value is set inside Finally, so it is assigned only on the path where
                ' no exception was caught.
                allocation803 = RetVal
            Else
                formcompleted = True
            End If
        End Try
    End Function
    ''' <summary>
    ''' Builds "Select &lt;Field&gt; from &lt;Table&gt;", adding " where &lt;Condition&gt;" only
    ''' when Condition is non-empty. It returns the first column of the first row read, and "" when
    ''' there are no rows, the value is null or anything fails.
    ''' </summary>
    Public Function DFirst(ByVal Field As String, ByVal Table As String, Optional ByVal Condition As String = "")
        Dim ds As New DataSet
        Dim oda As OleDb.OleDbDataAdapter
        Dim strSql As String = ""
        Try
            ' Field, Table and Condition are joined into the SQL text as given, so callers must
            ' pass valid column and table names.
            strSql = "Select " & Field & " from " & Table
            strSql = strSql & IIf(Len(Condition) = 0, "", " where " & Condition)
            oda = New OleDb.OleDbDataAdapter(strSql, m.strConnAgent)
            oda.Fill(ds, "rs")
            ' With no ordering in the query, the row used is whichever the provider returns first.
            If ds.Tables("rs").Rows.Count = 0 Then
                DFirst = ""
            Else
                ' IIf evaluates both arms, which is harmless here because a row is known to exist.
                DFirst = IIf(IsDBNull(ds.Tables("rs").Rows(0).Item(0)), "", ds.Tables("rs").Rows(0).Item(0))
            End If
        Catch ex As Exception
            ' Returning "" rather than raising lets callers such as ddd test for an empty string
            ' instead of catching errors.
            DFirst = ""
            Exit Function
        End Try
    End Function

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' The button just runs ddd with its fixed inputs.
        ddd()
    End Sub
    Private Sub DOB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOB.ValueChanged

    End Sub

    ''' <summary>
    ''' Unchecking the box in toPension_Click raises this event as well. With no body, it adds
    ''' nothing to that path.
    ''' </summary>
    Private Sub toPension_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toPension.CheckedChanged

    End Sub

    Private Sub toPension_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toPension.Click
        ' An empty maturity field reverts the check and stops before PenOpt is touched.
        If txtMat.Text = "" Then
            toPension.Checked = False
            MsgBox("Maturity Amount Not Found...")
        Else
            PenOpt.txtMatAmount.Text = txtMat.Text
            PenOpt.txtAge.Text = txtAge.Text
            PenOpt.txtTerm.Text = CbTerm.Text
            ' Val reads only the leading numeric part, so "12,500" gives 12. CInt then rounds half
            ' to even, so 1500.5 gives 1500.
            PenOpt.MatStVal = CInt(Val(txtMat.Text))
            PenOpt.Show()
        End If
    End Sub
    Private Sub ComboFor905_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFor905.SelectedIndexChanged
        ' Unlike ComboFor834, this handler recalculates even when txtPlan is empty.
        TPRate()
    End Sub

    Private Sub ComboSex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSex.SelectedIndexChanged
        TPRate()
    End Sub

    Private Sub txtPrm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrm.TextChanged

    End Sub

    Private Sub txtQlyASA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQlyASA.TextChanged

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

    End Sub

    Private Sub DGVPEN_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVPEN.CellContentClick

    End Sub
End Class
