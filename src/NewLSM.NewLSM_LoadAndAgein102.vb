' Fills the form's drop-down lists with fixed choices when it loads, then hides Label16 and calls
' fillgrid. The term and premium-term lists get every value from 5 to 60. agein102 reads DOBdate's
' text by fixed character positions and works out an age against today's date. The age is rounded
' up to the next year once more than five months have passed since the last birthday.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub NewLSM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CmbStatusCode.Items.Add("Inforce")
        CmbStatusCode.Items.Add("Paid up")
        CmbStatusCode.Items.Add("Others")
        CmbStatusCode.SelectedIndex = 0


        ComboMode.Items.Add("Yearly")
        ComboMode.Items.Add("Half Yearly")
        ComboMode.Items.Add("Quarterly")
        ComboMode.Items.Add("Monthly")
        ComboMode.Items.Add("Single")
        ComboMode.Items.Add("")
        ComboMode.SelectedIndex = 0

        cmbLA179.Items.Add("275")
        cmbLA179.Items.Add("325")
        cmbLA179.Items.Add("425")
        cmbLA179.Items.Add("")
        ' Index 3 is the blank entry, so no amount starts out chosen.
        cmbLA179.SelectedIndex = 3

        Dim term As Integer = 0
        term = 0
        Dim cur As Date = Now
        term = cur.Year + 3
        Dim d As Integer = 5


        cmbPolTerm.Items.Clear()
        cmbPPT.Items.Clear()
        cmbPPT.Items.Add("01")
        d = 5
        ' This adds 5 to 60 inclusive, which is 56 entries per list; cmbPPT also has "01" first,
        ' so its indexes run one ahead of cmbPolTerm's.
        While d <= 60
            cmbPolTerm.Items.Add(d)
            cmbPPT.Items.Add(d)
            d = d + 1
        End While

        ' Clearing first keeps the three statuses from appearing twice, since they were already
        ' added above.
        CmbStatusCode.Items.Clear()
        CmbStatusCode.Items.Add("Inforce")
        CmbStatusCode.Items.Add("Paid up")
        CmbStatusCode.Items.Add("Others")
        CmbStatusCode.SelectedIndex = 0

        Label16.Visible = False
        fillgrid()
    End Sub

    Private Function agein102()
        Dim Birthday As String
        Dim Bmonth As Integer
        Dim Bday As Integer
        Dim Byr As Integer
        Birthday = DOBdate.Text
        ' Characters 1–2 are taken as the day, 4–5 as the month and 7–10 as the year; Val turns
        ' non-numeric text into 0.
        Bday = Val(Mid(Mid(Birthday, 1, 2), 1, 2))
        Bmonth = Val(Mid(Mid(Birthday, 4, 2), 1, 2))
        Byr = Val(Mid(Mid(Birthday, 7, 4), 1, 4))

        Dim CurrDate1 As Integer
        Dim CurrMonth1 As Integer
        Dim CurrYear1 As Integer

        CurrDate1 = DateAndTime.Today.Day
        CurrMonth1 = DateAndTime.Today.Month
        CurrYear1 = DateAndTime.Today.Year

        Dim Dage As Integer
        Dim MAge As Integer
        Dim YAge As Integer
        Dim IssueAge As Integer

        If CurrDate1 < Bday Then
            ' Every month is treated as 30 days when borrowing.
            CurrDate1 = CurrDate1 + 30
            CurrMonth1 = CurrMonth1 - 1
        End If
        Dage = CurrDate1 - Bday

        If CurrMonth1 < Bmonth Then
            CurrMonth1 = CurrMonth1 + 12
            CurrYear1 = CurrYear1 - 1
        End If
        MAge = CurrMonth1 - Bmonth
        YAge = CurrYear1 - Byr
        ' For example, born 15/03/1990 and checked on 10/10/2024 gives day 40−15, month 9−3=6 and
        ' year 34, so the result is 35.
        If MAge <= 5 Then
            IssueAge = YAge
        Else
            IssueAge = YAge + 1
        End If

        Return IssueAge
    End Function


End Class
