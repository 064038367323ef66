' A Windows form that collects family members for a Jeevan Arogya quote, checks each entry, and
' lists them in the DV_Add grid with a totals row at the bottom. The age and date-of-birth boxes
' keep each other in step through calage and the two lost-focus handlers. btnAdd_Click validates
' the entry, removes the totals row with AddOld, gets figures from Common.JeevanArogya, appends
' the member row and rebuilds the totals with GVTotal. DeleteOld drops ticked rows in the same
' way, and btnReport_Click passes every member row to Common.JeevanArogyaCashFlow, which fills D1.
' The add and delete paths depend on the last DV_Add row being the totals row whenever the grid is
' not empty.
Imports System.Data.SQLite
Imports System.Data.SQLite.SQLiteCommand
Public Class Jeevan_Aarogya
    ''' <summary>
    ''' Set by the KeyUp handlers so the lost-focus handlers can tell typed input from focus simply
    ''' passing through; nothing shown here clears them again.
    ''' </summary>
    Dim PI_dob_Entered As Boolean
    Dim PI_age_Entered As Boolean
    Dim Spouse_age_entered As Boolean
    Dim Spouse_DOB_entered As Boolean
    ''' <summary>
    ''' Results of calage (days, months, years since the date of birth), read by the load and DOB
    ''' lost-focus handlers; txtAGE_PI_LostFocus also writes them directly.
    ''' </summary>
    Dim diffDD As Integer
    Dim diffMM As Integer
    Dim tokan1 As Integer = 0
    Dim tokan2 As Integer = 0
    Dim tokan3 As Integer = 0
    Dim tokan4 As Integer = 0
    Dim tokan5 As Integer = 0
    Dim tokan6 As Integer = 0
    Dim tokan7 As Integer = 0
    Dim tokan8 As Integer = 0
    Dim ExistingTRsaPI As Double
    Dim ExistingTRsaSpouse As Double
    Dim ExistingABsaPI As Double
    Dim ExistingABsaSpouse As Double
    Dim diffYYYY As Integer
    Dim PIageLBD As Integer
    Dim PIageNBD As Integer
    Dim TPHCB As Double
    Dim TPTR As Double
    Dim ErrorBit As Boolean
    Dim xratio As Double
    Dim yratio As Double
    Dim i As Integer
    Dim DetAndSumDone As Boolean
    Dim Desig As String
    Dim PIname As String
    Dim PIAge As String
    Private Sub JeevanArrogya_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns the starting DOB into an age: five months or fewer past the last birthday keeps
        ' diffYYYY, six or more adds one year.
        Call calage(txtDOB_PI.Text)
        If diffMM <= 5 Then
            txtAGE_PI.Text = diffYYYY

        Else
            txtAGE_PI.Text = diffYYYY + 1
        End If
        ComboFamilyDesig.SelectedIndex = 0
        COMBO_PI.SelectedIndex = 0
        ComboTaxRate.SelectedIndex = 0
        txtHCB_PI.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reads the date from fixed positions as DD/MM/YYYY, so day and month must each be two digits.
    ''' It borrows 30 days for a month and 12 months for a year. Example: today 10/03/2024 and DOB
    ''' 15/08/1990 give days 40-15=25 with month 2, then months 14-8=6 with year 2023, so the age is
    ''' 33 years 6 months.
    ''' </summary>
    Private Sub calage(ByVal DOB As Object)

        Dim DD1 As Integer
        Dim MM1 As Integer
        Dim YYYY1 As Integer
        Dim DD2 As Integer
        Dim MM2 As Integer
        Dim YYYY2 As Integer

        DD1 = Val(Date.Today.Day)
        MM1 = Val(Date.Today.Month)
        YYYY1 = Val(Date.Today.Year)

        DD2 = Val(Mid(DOB, 1, 2))
        MM2 = Val(Mid(DOB, 4, 2))
        YYYY2 = Val(Mid(DOB, 7, 4))

        If DD1 < DD2 Then
            DD1 = DD1 + 30
            MM1 = MM1 - 1
        End If
        diffDD = DD1 - DD2

        If MM1 < MM2 Then
            MM1 = MM1 + 12
            YYYY1 = YYYY1 - 1
        End If
        diffMM = MM1 - MM2
        diffYYYY = YYYY1 - YYYY2


    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub txtAGE_PI_KeyUp(sender As Object, e As KeyEventArgs) Handles txtAGE_PI.KeyUp
        PI_age_Entered = True
    End Sub
    Private Sub txtAGE_PI_LostFocus(sender As Object, e As EventArgs) Handles txtAGE_PI.LostFocus
        ' VB's Or does not short-circuit, so IsNumeric is always evaluated, which does no harm
        ' here. On bad input focus goes back to the box and the stored DOB is left unchanged.
        If txtAGE_PI.Text = "" Or IsNumeric(txtAGE_PI.Text) = False Then
            MsgBox("PI age not valid", MsgBoxStyle.Information, m.strCompany)
            txtAGE_PI.Focus()
            Exit Sub
        End If

        Dim xDD As String
        Dim xMM As String
        Dim xYYYY As String
        Dim Year As Double

        xDD = Date.Today.Day
        xMM = Date.Today.Month
        xYYYY = Date.Today.Year
        ' The DOB is built from the age using today's day and month, so an age of 30 typed on
        ' 10/3/2024 gives "10/3/1994". Day and month are not zero-padded.
        Year = Val(xYYYY) - Val(txtAGE_PI.Text)
        txtDOB_PI.Text = xDD & "/" & xMM & "/" & Year.ToString
        ' The age is taken as whole years, so the month and day parts are reset to zero.
        diffDD = 0
        diffMM = 0
        diffYYYY = Val(txtAGE_PI.Text)
    End Sub
    Private Sub txtDOB_PI_KeyUp(sender As Object, e As KeyEventArgs) Handles txtDOB_PI.KeyUp
        PI_dob_Entered = True
    End Sub
    Private Sub txtDOB_PI_LostFocus(sender As Object, e As EventArgs) Handles txtDOB_PI.LostFocus
        If PI_dob_Entered = True Then
            Call calage(txtDOB_PI.Text)
            ' Uses the same rounding as the load handler: six or more months past the birthday
            ' counts as the next year of age.
            If diffMM <= 5 Then
                txtAGE_PI.Text = diffYYYY
            Else
                txtAGE_PI.Text = diffYYYY + 1
            End If
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        D1.Rows.Clear()
        Dim xDesigcode As String = ""
        Dim xCriticalCover As String
        Dim xHI As String
        xHI = ""
        ' Any designation starting with "C" gets code C here. btnAdd_Click instead maps "So" and
        ' "Da" to C.
        If Mid(ComboFamilyDesig.Text, 1, 1) = "P" Then
            xDesigcode = "P"
        ElseIf Mid(ComboFamilyDesig.Text, 1, 1) = "C" Then
            xDesigcode = "C"
        Else
            xDesigcode = "O"
        End If
        xCriticalCover = "NO"
        xHI = "NO"
        If CBTR_PI.Checked = True Then
            xCriticalCover = "YES"
        End If
        If CBAcc_PI.Checked = True Then
            xHI = "YES"
        End If

    End Sub
    Private Sub txtAGE_PI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAGE_PI.KeyPress
        ' Lets through backspace (code 8) and the digits 0–9 (codes 48–57) and drops every other
        ' key.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtName_PI_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName_PI.KeyUp
        txtName_PI.CharacterCasing = CharacterCasing.Upper
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If txtName_PI.Text = "" Then
            MsgBox("Please Enter Name....", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        ElseIf txtAGE_PI.Text = "" Then
            MsgBox("Please Enter Age....", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        Dim xDesigcode As String
        Dim xCriticalCover As String
        Dim xHI As String

        ' An empty grid means no principal has been added yet, so the first row must be the
        ' principal insured. The spouse gender check below compares against row 0, column 2, which
        ' holds the principal's gender letter.
        If DV_Add.Rows.Count < 1 Then
            If Mid(ComboFamilyDesig.Text, 1, 1) <> "P" Then
                MsgBox("Please Select Principal Insured First", MsgBoxStyle.Critical, m.strCompany)
                Exit Sub
            End If
        Else
            If ComboFamilyDesig.Text = "Spouse" Then
                If Mid(COMBO_PI.Text, 1, 1) = Mid(DV_Add.Rows(0).Cells(2).Value, 1, 1) Then
                    MsgBox("Please Select Spouse Gender...", MsgBoxStyle.Critical, m.strCompany)
                    Exit Sub
                End If
            End If
            ' Each designation may appear only once, except Son and Daughter. The totals row has
            ' an empty column 1, so it never matches.
            For i As Integer = 0 To DV_Add.Rows.Count - 1
                If ComboFamilyDesig.Text = DV_Add.Rows(i).Cells(1).Value Then
                    If Not (ComboFamilyDesig.Text = "Son" Or ComboFamilyDesig.Text = "Daughter") Then
                        MsgBox(ComboFamilyDesig.Text & " AlReady Selected...", MsgBoxStyle.Critical, m.strCompany)
                        Exit Sub
                    End If
                End If
            Next
        End If
        ' And binds tighter than Or in VB, so each designation is tested together with its own
        ' gender letter.
        If ComboFamilyDesig.Text = "Daughter" And Mid(COMBO_PI.Text, 1, 1) = "M" Or ComboFamilyDesig.Text = "Mother" And Mid(COMBO_PI.Text, 1, 1) = "M" Or ComboFamilyDesig.Text = "Mother-In-Law" And Mid(COMBO_PI.Text, 1, 1) = "M" Then
            MsgBox("Please Select Right Gender...", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        If ComboFamilyDesig.Text = "Son" And Mid(COMBO_PI.Text, 1, 1) = "F" Or ComboFamilyDesig.Text = "Father" And Mid(COMBO_PI.Text, 1, 1) = "F" Or ComboFamilyDesig.Text = "Father-In-Law" And Mid(COMBO_PI.Text, 1, 1) = "F" Then
            MsgBox("Please Select Right Gender...", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        Dim DVtype As Integer
        ' Allowed ages by relation: children 17 or younger, principal and spouse 18–65, parents
        ' and in-laws 18–75.
        If ComboFamilyDesig.Text = "Son" Or ComboFamilyDesig.Text = "Daughter" Then
            DVtype = Val(txtAGE_PI.Text)
            If DVtype > 17 Then
                MsgBox("Please Enter Age BetWeen 0 To 17", MsgBoxStyle.Critical, m.strCompany)
                Exit Sub
            End If
        End If
        If ComboFamilyDesig.Text = "Principal Insured" Or ComboFamilyDesig.Text = "Spouse" Then
            DVtype = Val(txtAGE_PI.Text)
            If DVtype < 18 Or DVtype > 65 Then
                MsgBox("Please Enter Age BetWeen 18 To 65", MsgBoxStyle.Critical, m.strCompany)
                Exit Sub
            End If
        End If
        If ComboFamilyDesig.Text = "Father" Or ComboFamilyDesig.Text = "Mother" Then
            DVtype = Val(txtAGE_PI.Text)
            If DVtype < 18 Or DVtype > 75 Then
                MsgBox("Please Enter Age BetWeen 18 To 75", MsgBoxStyle.Critical, m.strCompany)
                Exit Sub
            End If
        End If
        If ComboFamilyDesig.Text = "Father-In-Law" Or ComboFamilyDesig.Text = "Mother-In-Law" Then
            DVtype = Val(txtAGE_PI.Text)
            If DVtype < 18 Or DVtype > 75 Then
                MsgBox("Please Enter Age BetWeen 18 To 75", MsgBoxStyle.Critical, m.strCompany)
                Exit Sub
            End If
        End If
        ' Removes the existing totals row so the new member goes above it and GVTotal can append a
        ' new one.
        If DV_Add.Rows.Count > 0 Then
            Call AddOld()
        End If
        xDesigcode = ""
        If Mid(ComboFamilyDesig.Text, 1, 1) = "P" Then
            xDesigcode = "P"
        ElseIf Mid(ComboFamilyDesig.Text, 1, 2) = "So" Or Mid(ComboFamilyDesig.Text, 1, 2) = "Da" Then
            xDesigcode = "C"
        Else
            xDesigcode = "O"
        End If
        xCriticalCover = "NO"
        xHI = "NO"
        If CBTR_PI.Checked = True Then
            xCriticalCover = "YES"
        End If
        If CBAcc_PI.Checked = True Then
            xHI = "YES"
        End If
        Dim D As Integer = Val(txtAGE_PI.Text)
        Dim s As String = Mid(COMBO_PI.Text, 1, 1)
        ' CInt throws if the HCB selection is not numeric text.
        Dim hcbValue As Integer = CInt(txtHCB_PI.Text)
        Dim r() As Double = Nothing
        ' r returns the per-member figures. Index 0 goes to column 12, index 1 to column 13, and
        ' indexes 2–6 to columns 7–11.
        r = Common.JeevanArogya(D, xDesigcode, s, hcbValue, xCriticalCover, xHI)
        Dim TRPI As String
        Dim n, GE, PN, AGE, FM, A As String
        Dim SumAssured, prem As String
        Dim premHY As String
        Dim OSB As String
        Dim DCPB As String
        Dim MSB As String
        Dim HCB As String
        TRPI = ComboFamilyDesig.Text
        GE = Mid(COMBO_PI.Text, 1, 1)
        n = txtName_PI.Text
        PN = txtDOB_PI.Text
        AGE = txtAGE_PI.Text
        FM = txtHCB_PI.Text
        OSB = r(2)
        DCPB = r(3)
        MSB = r(4)
        HCB = r(5)
        A = r(6)

        ' The two amounts are multiplied by 1.14 and rounded with Math.Round's default
        ' round-half-to-even; for example, 1000 becomes 1140.
        SumAssured = Math.Round(r(0) * 1.14)
        prem = Math.Round(r(1) * 1.14)


        ' Column order is: tick box, designation, gender letter, name, DOB, age, HCB text, the
        ' five r values, then the two scaled amounts. The other grid handlers read cells by these
        ' positions.
        DV_Add.Rows.Add(False, TRPI, GE, n, PN, AGE, FM, OSB, DCPB, MSB, HCB, A, SumAssured, prem)
        Call GVTotal()
    End Sub
    ''' <summary>
    ''' Sums columns 12 and 13 over every row present and appends the result as a teal totals row.
    ''' Callers must remove any old totals row first, or its values would be added in again. Val
    ''' goes through Double and the result is stored as an Integer, so fractional values are
    ''' rounded.
    ''' </summary>
    Private Sub GVTotal()
        Dim prem As Integer = 0
        Dim SA As Integer = 0

        For i As Integer = 0 To DV_Add.Rows.Count - 1
            prem = prem + Val(DV_Add.Rows(i).Cells(12).Value)
            SA = SA + Val(DV_Add.Rows(i).Cells(13).Value)

        Next
        DV_Add.Rows.Add(False, "", "", "", "", "", "", "", "", "", "", "", prem, SA)
        DV_Add.Rows(DV_Add.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Teal
        DV_Add.Rows(DV_Add.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Drops the last row, which is taken to be the totals row, by copying every other row to
    ''' DataGridView1 and back. DataGridView1 serves only as scratch space and is left empty.
    ''' </summary>
    Private Sub AddOld()
        DataGridView1.Rows.Clear()
        Dim TC As Integer = DV_Add.Rows.Count - 1
        Dim cnt As Integer = 0
        For Each row As DataGridViewRow In DV_Add.Rows
            If cnt <> TC Then
                DataGridView1.Rows.Add(row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value, row.Cells(4).Value, row.Cells(5).Value, row.Cells(6).Value, row.Cells(7).Value, row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, row.Cells(13).Value)
            End If
            cnt = cnt + 1
        Next
        DV_Add.Rows.Clear()
        For Each row As DataGridViewRow In DataGridView1.Rows
            DV_Add.Rows.Add(row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value, row.Cells(4).Value, row.Cells(5).Value, row.Cells(6).Value, row.Cells(7).Value, row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, row.Cells(13).Value)
        Next
        DataGridView1.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Works like AddOld, but also skips rows whose tick box (column 0) is set, then rebuilds the
    ''' totals row if any members remain.
    ''' </summary>
    Private Sub DeleteOld()
        DataGridView1.Rows.Clear()
        Dim TC As Integer = DV_Add.Rows.Count - 1
        Dim cnt As Integer = 0
        For Each row As DataGridViewRow In DV_Add.Rows
            If cnt <> TC Then
                If row.Cells(0).Value = True Then
                    ' If the principal row is ticked, the method unticks it and stops before
                    ' DV_Add is cleared, so no row is deleted. The partial copy left in
                    ' DataGridView1 is cleared on the next call.
                    If row.Cells(1).Value = "Principal Insured" Then
                        row.Cells(0).Value = False
                        MsgBox("Principal Insured Not Deleted..", MsgBoxStyle.Critical, m.strCompany)
                        Exit Sub
                    End If
                End If
                If row.Cells(0).Value = False Then
                    DataGridView1.Rows.Add(row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value, row.Cells(4).Value, row.Cells(5).Value, row.Cells(6).Value, row.Cells(7).Value, row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, row.Cells(13).Value)
                End If
            End If
            cnt = cnt + 1
        Next
        DV_Add.Rows.Clear()
        For Each row As DataGridViewRow In DataGridView1.Rows
            DV_Add.Rows.Add(row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value, row.Cells(4).Value, row.Cells(5).Value, row.Cells(6).Value, row.Cells(7).Value, row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, row.Cells(13).Value)
        Next
        DataGridView1.Rows.Clear()
        If DV_Add.Rows.Count > 0 Then
            Call GVTotal()
        End If
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Call DeleteOld()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Clears every row, including the totals row, so the next add must start again with the
        ' principal insured.
        DV_Add.Rows.Clear()
    End Sub
    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click
        D1.Rows.Clear()
        If DV_Add.Rows.Count < 1 Then
            MsgBox("Principal Insured Not Deleted..", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        ' Stops at Count-2 so the totals row is skipped.
        For i As Integer = 0 To DV_Add.Rows.Count - 2
            Dim PIrelationType As String = DV_Add.Rows(i).Cells(1).Value.ToString
            Dim PIGender As String
            ' Age always comes from row 0, the principal insured, while YEAR is each member's own
            ' age.
            Dim Age As Integer = DV_Add.Rows(0).Cells(5).Value
            Dim YEAR As Integer = DV_Add.Rows(i).Cells(5).Value
            Dim HCB As Integer = DV_Add.Rows(i).Cells(6).Value
            ' Column 2 holds the gender letter set in btnAdd_Click, so Mid(name, 1, 1) passes that
            ' letter on.
            Dim name As String = DV_Add.Rows(i).Cells(2).Value
            Dim xDesigcode As String = ""
            If Mid(PIrelationType, 1, 1) = "P" Then
                xDesigcode = "P"
            ElseIf PIrelationType = "Son" Or PIrelationType = "Daughter" Then
                xDesigcode = "C"
            Else
                xDesigcode = "O"
            End If
            Dim xCriticalCover As String = "YES"
            Dim xHI As String = "YES"
            ' Each flag turns to NO when its grid column (10 or 11) holds the text "0".
            If DV_Add.Rows(i).Cells(10).Value.ToString = "0" Then
                xCriticalCover = "NO"
            End If
            If DV_Add.Rows(i).Cells(11).Value.ToString = "0" Then
                xHI = "NO"
            End If
            ' The quoted slashes in the format string make "/" a literal separator, so the date is
            ' written dd/MM/yyyy whatever the current culture's date separator is. Rows for all
            ' members accumulate in D1, which was cleared at the start.
            Call Common.JeevanArogyaCashFlow(Date.Today.ToString("dd'/'MM'/'yyyy"), YEAR, Age, xDesigcode, Mid(name, 1, 1), HCB, xCriticalCover, xHI, PIrelationType, D1)
        Next
        Dim Str As String = "No"
        If Str = "Yes" Then
            ArogyaPresentation.Close()

        End If
        ' Shows the presentation form after D1 has been filled for every member.
        ArogyaPresentation.Show()
    End Sub
    Private Sub DV_Add_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub txtName_PI_TextChanged(sender As Object, e As EventArgs) Handles txtName_PI.TextChanged

    End Sub

    Private Sub DV_Add_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DV_Add.CellContentClick

    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>Arogya Benefits Summary Chart: opens the summary chart form, which writes its PDF.</summary>
    Private Sub btnShowSummaryChart_Click(sender As Object, e As EventArgs) Handles btnShowSummaryChart.Click
        ShowSummaryBenefitsArogya.Show()
    End Sub

End Class
