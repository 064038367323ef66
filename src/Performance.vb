' Builds a grid of yearly performance figures for the agency code chosen in GDComboAgencyCode,
' split by the report type chosen in ComboBox1. Each year runs from April to March. btnShow_Click
' first scans the agency's NewPolicyMaster rows for the earliest and latest DOC. It turns those
' into year labels through datetonum, numtodate and dd, and adds one grid row per year, newest
' first. It then calls one policyData helper per row; each helper opens its own connection,
' rereads all the agency's policies, counts those FromToDate accepts for that year, and leaves the
' totals in the class fields for the caller to copy at once.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Public Class Performance
    ''' <summary>
    ''' New Business totals from the latest policyData call. btnShow_Click reads them straight after
    ''' each call, so they only hold one year at a time.
    ''' </summary>
    Dim NoOfPolicy As Integer = Nothing
    Dim NoOfPremium As Integer = Nothing
    Dim NoOfSumAssured As Integer = Nothing

    ''' <summary>
    ''' Bucket counts shared by policyDataSA, policyDataTerm and policyDataMode, copied into grid
    ''' cells 1 to 4 (or 5). Only policyDataMode sets value5.
    ''' </summary>
    Dim value1 As Integer = Nothing
    Dim value2 As Integer = Nothing
    Dim value3 As Integer = Nothing
    Dim value4 As Integer = Nothing
    Dim value5 As Integer = Nothing
    Private Sub Performance_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fills the agency combo only when CountAgency returns a nonzero count, so the combo stays
        ' empty otherwise.
        If PerFectNew.Module12.CountAgency() <> 0 Then
            PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
        End If
        ' Selects the first report type at load, so ComboBox1.Text already names a type when
        ' btnShow is pressed.
        ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Turns a date string into a day number: days after 01/01/1900 plus 2. For example 01/01/1900
    ''' gives 2 and 02/01/1900 gives 3. numtodate undoes this.
    ''' </summary>
    Private Function datetonum(ByVal a As String)
        ' The literal "  /  /" counts as no date and maps to 0 without being parsed.
        If a = "  /  /" Then
            datetonum = 0
        Else
            Dim stdate As Date = Date.Parse("01/01/1900")
            Dim eedate As Date = Date.Parse(a)
            Dim d As Integer = eedate.Subtract(stdate).TotalDays + 2
            datetonum = d
        End If
    End Function

    ''' <summary>
    ''' Inverse of datetonum: day number d becomes 01/01/1900 plus d - 2 days, so numtodate(2) is
    ''' 01/01/1900.
    ''' </summary>
    Private Function numtodate(ByVal d As Integer)
        Dim s As Date = Date.Parse("01/01/1900")
        Dim e As Date = s.AddDays(d - 2)
        numtodate = e
    End Function

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        DV1.Rows.Clear()
        Dim yr1 As Integer
        Dim yr2 As Integer
        Dim firstdate As String
        Dim lastdate As String
        ' pdate starts high and ldate starts at 0, so the first DOC read replaces both and later
        ' rows only widen the range.
        Dim pdate As Integer = 50000
        Dim ldate As Integer = 0

        ' From here any failing statement, including one inside a called helper, is skipped and
        ' execution goes on with the next statement of this method.
        On Error Resume Next

        Dim s1 As String = "Select * from  NewPolicyMaster where AgencyCode=?"
        Dim CN1 As New OleDb.OleDbConnection(u.strConnAgent)
        If CN1.State = ConnectionState.Closed Then
            CN1.Open()
        End If
        Dim cmd1 As New OleDbCommand(s1, CN1)
        cmd1.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        Dim rcd1 As OleDbDataReader = cmd1.ExecuteReader
        While rcd1.Read = True
            ' Tracks the smallest and largest DOC day numbers to find which years the grid must
            ' cover.
            Dim d As Integer = datetonum(rcd1.Item("DOC"))
            If d > ldate Then
                ldate = d
            End If
            If d < pdate Then
                pdate = d
            End If
        End While
        CN1.Close()
        ' dd turns each date into an April-to-March label, and Mid takes its start year. For DOCs
        ' 15/02/2020 and 10/07/2021 the labels are "2019-2020" and "2021-2022", so yr1 = 2019 and
        ' yr2 = 2021.
        firstdate = dd(numtodate(pdate))
        lastdate = dd(numtodate(ldate))
        yr1 = Val(Mid(firstdate, 1, 4))
        yr2 = Val(Mid(lastdate, 1, 4))
        ' Counts yr2 down to yr1 so the newest year is the top row. In the example above this
        ' gives 2021-2022, 2020-2021 and 2019-2020.
        While yr2 >= yr1
            Dim yr As String = yr2 & "-" & yr2 + 1
            ' The four values fill the first four cells. The counts are written later by whichever
            ' report branch matches ComboBox1.Text.
            DV1.Rows.Add(yr, "", "", "")
            yr2 = yr2 - 1
        End While

        If ComboBox1.Text = "New Business" Then
            DV1.Columns(1).HeaderText = "No. of Policies"
            DV1.Columns(2).HeaderText = "Premium Amount"
            DV1.Columns(3).HeaderText = "Sum Assured"
            DV1.Columns(4).HeaderText = ""
            DV1.Columns(5).HeaderText = ""

            For i = 0 To DV1.Rows.Count - 1 Step 1
                Dim s As String = DV1.Rows(i).Cells(0).Value
                ' A label such as "2021-2022" splits into "2021" (characters 1 to 4) and "2022"
                ' (characters 6 to 9) as the start and end years.
                Call policyData(Mid(s, 1, 4), Mid(s, 6, 4))
                DV1.Rows(i).Cells(1).Value = NoOfPolicy
                DV1.Rows(i).Cells(2).Value = NoOfPremium
                DV1.Rows(i).Cells(3).Value = NoOfSumAssured
            Next
        End If

        If ComboBox1.Text = "Sum Assured" Then
            DV1.Columns(1).HeaderText = "0 - 100000"
            DV1.Columns(2).HeaderText = "100000 - 500000"
            DV1.Columns(3).HeaderText = "500001 - 1000000"
            DV1.Columns(4).HeaderText = "1000001 and Above"
            DV1.Columns(5).HeaderText = ""
            ' Same row-by-row pattern as New Business, but takes the four bucket counts from
            ' policyDataSA.
            For i = 0 To DV1.Rows.Count - 1 Step 1
                Dim s As String = DV1.Rows(i).Cells(0).Value

                Call policyDataSA(Mid(s, 1, 4), Mid(s, 6, 4))
                DV1.Rows(i).Cells(1).Value = value1
                DV1.Rows(i).Cells(2).Value = value2
                DV1.Rows(i).Cells(3).Value = value3
                DV1.Rows(i).Cells(4).Value = value4
            Next
        End If

        If ComboBox1.Text = "Term" Then
            DV1.Columns(1).HeaderText = "0 - 10"
            DV1.Columns(2).HeaderText = "11 - 20"
            DV1.Columns(3).HeaderText = "21 - 30"
            DV1.Columns(4).HeaderText = "31 and Above"
            DV1.Columns(5).HeaderText = ""
            ' Takes the four term bucket counts from policyDataTerm for each year row.
            For i = 0 To DV1.Rows.Count - 1 Step 1
                Dim s As String = DV1.Rows(i).Cells(0).Value

                Call policyDataTerm(Mid(s, 1, 4), Mid(s, 6, 4))
                DV1.Rows(i).Cells(1).Value = value1
                DV1.Rows(i).Cells(2).Value = value2
                DV1.Rows(i).Cells(3).Value = value3
                DV1.Rows(i).Cells(4).Value = value4
            Next
        End If

        If ComboBox1.Text = "Mode" Then
            DV1.Columns(1).HeaderText = "Yearly"
            DV1.Columns(2).HeaderText = "Half-Yearly"
            DV1.Columns(3).HeaderText = "Quarterly"
            DV1.Columns(4).HeaderText = "Monthly"
            DV1.Columns(5).HeaderText = "Single"
            ' Mode uses all five value fields, filling cells 1 to 5.
            For i = 0 To DV1.Rows.Count - 1 Step 1
                Dim s As String = DV1.Rows(i).Cells(0).Value

                Call policyDataMode(Mid(s, 1, 4), Mid(s, 6, 4))
                DV1.Rows(i).Cells(1).Value = value1
                DV1.Rows(i).Cells(2).Value = value2
                DV1.Rows(i).Cells(3).Value = value3
                DV1.Rows(i).Cells(4).Value = value4
                DV1.Rows(i).Cells(5).Value = value5
            Next
        End If

    End Sub

    ''' <summary>
    ''' Maps a date string laid out as dd/mm/yyyy to its April-to-March year label. It reads the
    ''' month from characters 4 to 5 and the year from characters 7 to 10.
    ''' </summary>
    Private Function dd(ByVal a As String)
        Dim mn As Integer = Val(Mid(a, 4, 2))
        Dim yr As Integer = Val(Mid(a, 7, 4))
        Dim res As String = ""
        ' April to December belong to the year starting that calendar year; January to March
        ' belong to the year before. So 15/02/2020 gives "2019-2020" and 10/07/2021 gives
        ' "2021-2022".
        If mn > 3 Then
            res = yr & "-" & yr + 1
        Else : res = yr - 1 & "-" & yr
        End If
        dd = res
    End Function

    Private Function countPolDtais(ByVal years As String) As Integer()

        Dim arr() As Integer = Nothing
        Return arr
    End Function


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Counts the agency's policies whose DOC FromToDate accepts for the given year, and sums their
    ''' SumAssured and PremiumTax with CInt into Integer totals.
    ''' </summary>
    Private Sub policyData(ByVal DTPFrom As String, ByVal DTPTo As String)

        NoOfPolicy = Nothing
        NoOfSumAssured = Nothing
        NoOfPremium = Nothing
        ' Turns the bare years into the year bounds, e.g. "2021" and "2022" become 01/04/2021 and
        ' 31/03/2022.
        DTPFrom = "01/04/" & DTPFrom
        DTPTo = "31/03/" & DTPTo
        Dim doc As String = ""

        Dim NoOfPolicy1 As Integer = 0
        Dim NoOfSumAssured1 As Integer = 0
        Dim NoOfPremium1 As Integer = 0

        ' Sorts by DOC rebuilt as yyyymmdd text. The sums do not depend on this order.
        Dim s As String = "Select * from  NewPolicyMaster where AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim CN As New OleDb.OleDbConnection(u.strConnAgent)
        If CN.State = ConnectionState.Closed Then
            CN.Open()
        End If
        Dim cmd As New OleDbCommand(s, CN)
        cmd.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        Dim rcd As OleDbDataReader = cmd.ExecuteReader
        While rcd.Read = True
            doc = rcd.Item("DOC")
            If FromToDate(DTPFrom, DTPTo, doc) = True Then
                NoOfPolicy1 = NoOfPolicy1 + 1
                NoOfSumAssured1 = NoOfSumAssured1 + CInt(rcd.Item("SumAssured"))
                NoOfPremium1 = NoOfPremium1 + CInt(rcd.Item("PremiumTax"))
            End If
        End While
        CN.Close()
        ' The shared fields are written only after the scan finishes, so btnShow_Click sees the
        ' totals for this year alone.
        NoOfPolicy = NoOfPolicy1
        NoOfSumAssured = NoOfSumAssured1
        NoOfPremium = NoOfPremium1
    End Sub

    ''' <summary>
    ''' Counts the year's policies into four SumAssured buckets, with bounds 0 to 100000, 100001 to
    ''' 500000, 500001 to 1000000 and 1000001 to 999999999. The counts are published in value1 to
    ''' value4.
    ''' </summary>
    Private Sub policyDataSA(ByVal DTPFrom As String, ByVal DTPTo As String)

        NoOfPolicy = Nothing
        NoOfSumAssured = Nothing
        NoOfPremium = Nothing
        DTPFrom = "01/04/" & DTPFrom
        DTPTo = "31/03/" & DTPTo
        Dim doc As String = ""

        Dim SAValue1 As Integer = 0
        Dim SAValue2 As Integer = 0
        Dim SAValue3 As Integer = 0
        Dim SAValue4 As Integer = 0

        Dim s As String = "Select * from  NewPolicyMaster where AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim CN As New OleDb.OleDbConnection(u.strConnAgent)
        If CN.State = ConnectionState.Closed Then
            CN.Open()
        End If
        Dim cmd As New OleDbCommand(s, CN)
        cmd.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        Dim rcd As OleDbDataReader = cmd.ExecuteReader
        While rcd.Read = True
            doc = rcd.Item("DOC")
            If FromToDate(DTPFrom, DTPTo, doc) = True Then
                Dim sa As Integer = rcd.Item("SumAssured")
                ' Each bucket is tested on its own, so a value is counted in every bucket FromTo
                ' accepts and in none if it falls outside them all.
                If FromTo(0, 100000, sa) = True Then
                    SAValue1 = SAValue1 + 1
                End If
                If FromTo(100001, 500000, sa) = True Then
                    SAValue2 = SAValue2 + 1
                End If
                If FromTo(500001, 1000000, sa) = True Then
                    SAValue3 = SAValue3 + 1
                End If
                If FromTo(1000001, 999999999, sa) = True Then
                    SAValue4 = SAValue4 + 1
                End If
            End If
        End While
        CN.Close()

        value1 = SAValue1
        value2 = SAValue2
        value3 = SAValue3
        value4 = SAValue4
    End Sub

    ''' <summary>
    ''' Same scan as policyDataSA, but buckets the Term column into 0 to 10, 11 to 20, 21 to 30 and
    ''' 31 to 100.
    ''' </summary>
    Private Sub policyDataTerm(ByVal DTPFrom As String, ByVal DTPTo As String)

        NoOfPolicy = Nothing
        NoOfSumAssured = Nothing
        NoOfPremium = Nothing
        DTPFrom = "01/04/" & DTPFrom
        DTPTo = "31/03/" & DTPTo
        Dim doc As String = ""

        Dim TermValue1 As Integer = 0

        Dim TermValue2 As Integer = 0

        Dim TermValue3 As Integer = 0

        Dim TermValue4 As Integer = 0

        Dim s As String = "Select * from  NewPolicyMaster where AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim CN As New OleDb.OleDbConnection(u.strConnAgent)
        If CN.State = ConnectionState.Closed Then
            CN.Open()
        End If
        Dim cmd As New OleDbCommand(s, CN)
        cmd.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        Dim rcd As OleDbDataReader = cmd.ExecuteReader
        While rcd.Read = True
            doc = rcd.Item("DOC")

            If FromToDate(DTPFrom, DTPTo, doc) = True Then
                Dim sa As Integer = rcd.Item("Term")
                If FromTo(0, 10, sa) = True Then
                    TermValue1 = TermValue1 + 1
                End If
                If FromTo(11, 20, sa) = True Then
                    TermValue2 = TermValue2 + 1
                End If
                If FromTo(21, 30, sa) = True Then
                    TermValue3 = TermValue3 + 1
                End If
                If FromTo(31, 100, sa) = True Then
                    TermValue4 = TermValue4 + 1
                End If
            End If
        End While
        CN.Close()

        value1 = TermValue1
        value2 = TermValue2
        value3 = TermValue3
        value4 = TermValue4
    End Sub

    ''' <summary>
    ''' Counts the year's policies by the first letter of Mode: Y, H, Q, M and S go to value1 to
    ''' value5 in the grid's column order. Any other letter is not counted.
    ''' </summary>
    Private Sub policyDataMode(ByVal DTPFrom As String, ByVal DTPTo As String)

        NoOfPolicy = Nothing
        NoOfSumAssured = Nothing
        NoOfPremium = Nothing
        DTPFrom = "01/04/" & DTPFrom
        DTPTo = "31/03/" & DTPTo
        Dim doc As String = ""

        Dim ModeValue1 As Integer = 0

        Dim ModeValue2 As Integer = 0

        Dim ModeValue3 As Integer = 0

        Dim ModeValue4 As Integer = 0

        Dim ModeValue5 As Integer = 0

        Dim s As String = "Select * from  NewPolicyMaster where AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim CN As New OleDb.OleDbConnection(u.strConnAgent)
        If CN.State = ConnectionState.Closed Then
            CN.Open()
        End If
        Dim cmd As New OleDbCommand(s, CN)
        cmd.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        Dim rcd As OleDbDataReader = cmd.ExecuteReader
        While rcd.Read = True
            doc = rcd.Item("DOC")

            If FromToDate(DTPFrom, DTPTo, doc) = True Then
                Dim sa As String = ""
                sa = rcd.Item("Mode")
                ' Only the first character is compared, so any Mode text starting with "Y" counts
                ' as Yearly.
                If Mid(sa, 1, 1) = "Y" Then
                    ModeValue1 = ModeValue1 + 1
                End If
                If Mid(sa, 1, 1) = "H" Then
                    ModeValue2 = ModeValue2 + 1
                End If
                If Mid(sa, 1, 1) = "Q" Then
                    ModeValue3 = ModeValue3 + 1
                End If
                If Mid(sa, 1, 1) = "M" Then
                    ModeValue4 = ModeValue4 + 1
                End If
                If Mid(sa, 1, 1) = "S" Then
                    ModeValue5 = ModeValue5 + 1
                End If
            End If
        End While
        CN.Close()

        value1 = ModeValue1
        value2 = ModeValue2
        value3 = ModeValue3
        value4 = ModeValue4
        value5 = ModeValue5
    End Sub

End Class
