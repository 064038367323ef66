' Builds the ORDER BY clause for the report query from whichever radio button is checked,
' returning an empty string when none is.
Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    Public Function OrderBy() As String
        Dim W As String = ""
        If RadioButton1.Checked = True Then
            W = " order by NewPolicyMaster.CusName asc"
        End If
        If RadioButton4.Checked = True Then
            ' Rearranges the date text so it sorts by year, then month, then day; for example, FUP
            ' "05/03/2021" sorts as "20210305".
            W = " order by mid(FUP,7,4)&mid(FUP,4,2)&mid(FUP,1,2) asc"
        End If
        If RadioButton2.Checked = True Then
            W = " order by PolicyNumber asc"
        End If
        If RadioButton3.Checked = True Then
            W = " order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        End If
        If RadioButton5.Checked = True Then
            W = " order by SumAssured asc"
        End If
        Return W
    End Function
End Class
