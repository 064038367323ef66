''' <summary>
''' Windows form that lists the plans PlanDB offers for an entered age, keeps those whose term rules
''' accept the entered term, and shows the ones whose computed figure matches the entered amount.
''' Button1_Click drives everything. It fills ComboBox1, builds candidate rows in DataGridView1
''' through PlanFinal and addPPT, and prices each row through AllCal in one of two modes chosen by
''' RedSA or RedPre. It then copies matching rows to DataGridView2 and adds a maturity figure from
''' AllCal.calMt and the two addMB columns. The radio buttons only change lbl5's caption, and
''' leaving txtDOB derives txtAge from the birth date and txtDOC through CalAge.
''' </summary>
Public Class Comparision
    Public soldavik As String
    ''' <summary>
    ''' Turns the entered premium into the sum assured passed to PCfromPR. Spe replaces it for plans
    ''' 922 and 923. Example: 10000 * Nor rounds to 9662.
    ''' </summary>
    Private Nor As Double = 0.9661835749
    Private Spe As Double = 0.8900704
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The three checks run in order, and the first empty box stops the run. txtDOC is not
        ' checked here, but both branches read it by fixed character positions.
        If txtAge.Text = "" Then
            MsgBox("Please Enter Age..", MsgBoxStyle.Critical, q.strCompany)
        ElseIf txtTerm.Text = "" Then
            MsgBox("Please Enter Term..", MsgBoxStyle.Critical, q.strCompany)
        ElseIf txtPre.Text = "" Then
            MsgBox("Please Enter " + lbl5.Text + "..", MsgBoxStyle.Critical, q.strCompany)
        Else
            Dim age As Integer
            Dim PPT As Integer
            Dim Term, Prem, sa As Integer
            ' Both grids and the plan list are cleared first, so each click starts fresh; rows
            ' from an earlier click would otherwise be priced and matched again.
            ComboBox1.Items.Clear()
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            age = Val(txtAge.Text)
            ' The plan list is filled for the entered age with the fixed argument "M". Sorting and
            ' selecting the first item only affect what the combo box shows.
            PlanDB.comboBoxPlansInforceNew112(ComboBox1, age, "M")
            If ComboBox1.Items.Count < 1 Then
                ComboBox1.Text = ""
            Else
                ComboBox1.Sorted = True
                ComboBox1.SelectedIndex = 0
            End If
            For i As Integer = 0 To ComboBox1.Items.Count - 1
                ' Each item's first three characters become the grid's plan code. PlanFinal and
                ' addPPT work on that code minus 100, so an item starting with 914 is checked as
                ' 814. Items whose term rule rejects the entered term get no row.
                If PlanFinal(Mid(ComboBox1.Items(i), 1, 3) - 100) = True Then
                    Term = Val(txtTerm.Text)
                    PPT = addPPT(Mid(ComboBox1.Items(i), 1, 3) - 100)
                    DataGridView1.Rows.Add(Mid(ComboBox1.Items(i), 1, 3), Term, PPT)
                End If
            Next
            'Premium wise
            If RedSA.Checked = True Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    Dim Plan As Integer = DataGridView1.Rows(i).Cells(0).Value
                    Dim TERM1 As Integer = DataGridView1.Rows(i).Cells(1).Value
                    Dim PPT1 As Integer = DataGridView1.Rows(i).Cells(2).Value
                    Dim PRE As Integer = Val(txtPre.Text)
                    Dim Ary() As Double = AllCal.Pre_Cal(Plan, age, TERM1, PPT1, PRE)
                    Dim bpre As Integer = Ary(0)
                    Dim Tax As Double = Common.FirstYear_Tax
                    If Plan = 922 Or Plan = 923 Then Tax = Common.FiserYear_Tax822
                    If Plan = 189 Then Tax = Common.FirstYear_Tax189
                    ' For 916 and 917 the premium comes from Ary(5) instead of Ary(0). Ary(6) is
                    ' the sum assured in both branches.
                    If Plan = 917 Or Plan = 916 Then bpre = Ary(5)
                    DataGridView1.Rows(i).Cells(3).Value = Math.Round(bpre * Tax)
                    DataGridView1.Rows(i).Cells(4).Value = Ary(6)
                Next
                ' Only rows whose column 4 exactly equals the entered number are copied to
                ' DataGridView2. Columns 5 and 6 are left blank here and filled by the last loop.
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    Dim sa1 As Integer = DataGridView1.Rows(i).Cells(4).Value
                    If sa1 = txtPre.Text Then
                        ' Expects D.O.C. text as dd/MM/yyyy. It keeps "dd/MM/" and adds the term
                        ' to the year, so 15/06/2020 with term 20 yields
                        ' "15/06/2040".
                        Dim MatDate As String = Mid(txtDOC.Text, 1, 6) & Trim(Str(Val(Mid(txtDOC.Text, 7, 4)) + Val(txtTerm.Text)))
                        DataGridView2.Rows.Add(DataGridView1.Rows(i).Cells(0).Value, DataGridView1.Rows(i).Cells(1).Value, DataGridView1.Rows(i).Cells(2).Value, DataGridView1.Rows(i).Cells(3).Value, DataGridView1.Rows(i).Cells(4).Value, "", "", MatDate)
                    End If
                Next
            End If
            ' SA wise
            If RedPre.Checked = True Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    Dim Plan As Integer = DataGridView1.Rows(i).Cells(0).Value
                    Dim TERM1 As Integer = DataGridView1.Rows(i).Cells(1).Value
                    Dim PPT1 As Integer = DataGridView1.Rows(i).Cells(2).Value
                    Dim sanor As Double = Nor
                    If Plan = 922 Or Plan = 923 Then sanor = Spe
                    Dim sa1 As Integer = Math.Round(Val(txtPre.Text) * sanor)
                    Dim mode As String = "Yearly"
                    If PPT1 = 1 Then mode = "Single"
                    Dim Ary() As Double = AllCal.PCfromPR(Plan, age, TERM1, PPT1, sa1, mode)
                    Dim aPre As Integer = Ary(0)
                    Dim Tax As Double = 1.03625
                    If Plan = 922 Or Plan = 923 Then Tax = 1.14
                    If Plan = 917 Or Plan = 916 Then aPre = Ary(5)
                    ' With a returned premium of 20000 on an ordinary plan, column 3 becomes
                    ' Math.Round(20000 * 1.03625) = 20725.
                    DataGridView1.Rows(i).Cells(3).Value = Math.Round(aPre * Tax)
                    DataGridView1.Rows(i).Cells(4).Value = Ary(6)
                Next
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    Dim Plan As Integer = DataGridView1.Rows(i).Cells(0).Value
                    Dim PRE As Integer = DataGridView1.Rows(i).Cells(3).Value
                    Dim Tax As Double = 1.03625
                    If Plan = 922 Or Plan = 923 Then Tax = 1.14
                    Dim sa1 As Integer = Math.Round(Val(txtPre.Text))
                    Dim sa2 As Integer = sa1 + 1000
                    ' A row is kept when its grossed-up premium lies in the closed window from the
                    ' entered amount to 1000 above it; entering 10000 keeps premiums 10000 through
                    ' 11000.
                    If PRE >= sa1 And PRE <= sa2 Then
                        ' Maturity date is built the same way as in the premium-wise branch.
                        Dim MatDate As String = Mid(txtDOC.Text, 1, 6) & Trim(Str(Val(Mid(txtDOC.Text, 7, 4)) + Val(txtTerm.Text)))
                        DataGridView2.Rows.Add(DataGridView1.Rows(i).Cells(0).Value, DataGridView1.Rows(i).Cells(1).Value, DataGridView1.Rows(i).Cells(2).Value, DataGridView1.Rows(i).Cells(3).Value, DataGridView1.Rows(i).Cells(4).Value, "", "", MatDate)
                    End If
                Next
            End If
            ' Runs over whichever branch's matches landed in DataGridView2. calMt gets the row's
            ' sum assured and fixed values for its other options, and its Ary(7) goes to column 8.
            ' addMB is given plan minus 100, the same codes PlanFinal uses, and its amount and
            ' count fill columns 5 and 6.
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                Dim Plan As Integer = DataGridView2.Rows(i).Cells(0).Value
                Dim Term1 As Integer = DataGridView2.Rows(i).Cells(1).Value
                Dim PPT1 As Integer = DataGridView2.Rows(i).Cells(2).Value
                Dim SA1 As Integer = DataGridView2.Rows(i).Cells(4).Value
                Dim age1 As Integer = Val(txtAge.Text)
                Dim Ary() As Double = AllCal.calMt(Plan, age1, Term1, PPT1, SA1, 40, "NO", 0, "No", 0, "No")
                Dim Mt As Double = Ary(7)
                DataGridView2.Rows(i).Cells(8).Value = Mt
                Dim Ary1() As String = addMB(Plan - 100, Term1, SA1)
                DataGridView2.Rows(i).Cells(5).Value = Ary1(0)
                DataGridView2.Rows(i).Cells(6).Value = Ary1(1)
            Next
            Common.GVSET(DataGridView2)
        End If
    End Sub
    ''' <summary>
    ''' Decides whether a plan accepts the entered term at the entered age, and any code without a
    ''' branch returns False. Most plans go through Term(minimum term, maximum term, highest age at
    ''' maturity); 816 and 818 have their own rules. For 817 the minimum term falls by one per year
    ''' of age, from 18 at age 0 to 11 at age 7, and is 10 above that, so age 3 needs at least 15.
    ''' </summary>
    Public Function PlanFinal(ByVal Plan As Integer) As Boolean
        Dim rval As Boolean = False
        Dim age As Integer
        Dim MaxTerm As Integer = 0
        age = Val(txtAge.Text)
        If age = 0 Then MaxTerm = 18
        If age = 1 Then MaxTerm = 17
        If age = 2 Then MaxTerm = 16
        If age = 3 Then MaxTerm = 15
        If age = 4 Then MaxTerm = 14
        If age = 5 Then MaxTerm = 13
        If age = 6 Then MaxTerm = 12
        If age = 7 Then MaxTerm = 11
        If age > 7 Then MaxTerm = 10
        If Plan = 814 Then
            If Term(12, 35, 75) = True Then rval = True
        End If
        If Plan = 815 Then
            If Term(15, 35, 75) = True Then rval = True
        End If
        If Plan = 816 Then
            If Term816(age) = True Then rval = True
        End If
        If Plan = 817 Then
            If Term(MaxTerm, 25, 75) = True Then rval = True
        End If
        If Plan = 818 Then
            If Term818(age) = True Then rval = True
        End If
        If Plan = 820 Then
            If Term(20, 20, 70) = True Then rval = True
        End If
        If Plan = 821 Then
            If Term(25, 25, 70) = True Then rval = True
        End If
        If Plan = 822 Then
            If Term(5, 25, 65) = True Then rval = True
        End If
        If Plan = 823 Then
            If Term(5, 35, 70) = True Then rval = True
        End If
        If Plan = 826 Then
            If Term(12, 12, 57) = True Then rval = True
        End If
        If Plan = 827 Then
            If Term(10, 20, 70) = True Then rval = True
        End If
        Return rval
    End Function
    ''' <summary>
    ''' Walks num1 up to num2 and returns True only if the entered term is one of those values and
    ''' age plus term does not exceed num3. Example for 814 at age 40: term 30 passes because 30 is
    ''' within 12 to 35 and 70 is at most 75. Term 36 is out of range, and term 12 at age 65 fails
    ''' because 77 exceeds 75.
    ''' </summary>
    Public Function Term(ByVal num1 As Integer, ByVal num2 As Integer, ByVal num3 As Integer) As Boolean
        Dim rval As Boolean = False
        While num1 < (num2 + 1)
            If num1 + Val(txtAge.Text) <= num3 Then
                If num1 = Val(txtTerm.Text) Then rval = True
                num1 = num1 + 1
            Else : num1 = num1 + 1
            End If
        End While
        Return rval
    End Function
    ''' <summary>
    ''' The term is raised before each check, so the tested terms are 5 to 35. A term is accepted
    ''' when age plus term is 55 to 65. At age 30, terms 25 to 35 pass and 24 fails, because 54 is
    ''' not above 54.
    ''' </summary>
    Private Function Term818(ByVal ages As Integer) As Boolean
        Dim rval As Boolean = False
        Dim term As Integer = 4
        While term < 35
            term = term + 1
            If term + ages < 66 And term + ages > 54 Then
                If term = Val(txtTerm.Text) Then rval = True
            End If
        End While
        Return rval
    End Function
    ''' <summary>
    ''' Accepted terms shrink with age: 9, 12 or 15 up to age 60, 9 or 12 at ages 61 to 63, and only
    ''' 9 from 64 on.
    ''' </summary>
    Private Function Term816(ByVal ages As Integer) As Boolean
        Dim rval As Boolean = False
        Dim term As Integer = Val(txtTerm.Text)
        If ages <= 60 Then
            If 9 = Val(txtTerm.Text) Then rval = True
            If 12 = Val(txtTerm.Text) Then rval = True
            If 15 = Val(txtTerm.Text) Then rval = True
        End If
        If ages = 61 Then
            If 9 = Val(txtTerm.Text) Then rval = True
            If 12 = Val(txtTerm.Text) Then rval = True
        End If
        If ages = 62 Then
            If 9 = Val(txtTerm.Text) Then rval = True
            If 12 = Val(txtTerm.Text) Then rval = True
        End If
        If ages = 63 Then
            If 9 = Val(txtTerm.Text) Then rval = True
            If 12 = Val(txtTerm.Text) Then rval = True
        End If
        If ages >= 64 Then
            If 9 = Val(txtTerm.Text) Then rval = True
        End If
        Return rval
    End Function
    ''' <summary>
    ''' Gives the paying term for each plan code. It is the entered term for regular-pay codes, 1
    ''' for 816, 817 and 826, and a fixed 15 and 20 for 820 and 821. An unlisted code returns the
    ''' Integer default 0. A result of 1 makes the SA-wise branch price in Single mode.
    ''' </summary>
    Private Function addPPT(ByVal planCode As Integer) As Integer
        Dim rval As Integer
        Dim tempTerm As Integer = Val(txtTerm.Text)
        If planCode = 814 Then
            rval = tempTerm
        End If

        If planCode = 815 Then
            rval = tempTerm
        End If
        If planCode = 816 Then
            rval = 1
        End If
        If planCode = 817 Then
            rval = 1
        End If
        If planCode = 820 Then
            rval = 15
        End If
        If planCode = 821 Then
            rval = 20
        End If
        If planCode = 822 Then
            rval = tempTerm
        End If
        If planCode = 823 Then
            rval = tempTerm
        End If
        If planCode = 826 Then
            rval = 1
        End If
        If planCode = 827 Then
            rval = tempTerm
        End If
        If planCode = 818 Then
            rval = tempTerm
        End If
        Return rval
    End Function
    ''' <summary>
    ''' Returns {amount, count} as strings, and both are "0" when no case applies. The amount is a
    ''' percentage of SA passed through Str, which puts a leading space on positive numbers, so plan
    ''' 820 with SA 100000 gives " 20000" and "3". For 826 the amount holds the 15 and 20 percent
    ''' figures separated by a slash.
    ''' </summary>
    Private Function addMB(ByVal Plan As Integer, ByVal Term As Integer, ByVal SA As Integer) As String()
        Dim Ary() As String
        Dim str1 As String
        Dim str2 As String
        str1 = "0"
        str2 = "0"
        If Plan = 820 Then
            str1 = "3"
            str2 = Str(SA * 0.2)
        End If
        If Plan = 821 Then
            str1 = "4"
            str2 = Str(SA * 0.15)
        End If
        If Plan = 816 And Term = 9 Then
            str1 = "2"
            str2 = Str(SA * 0.15)
        End If
        If Plan = 816 And Term = 12 Then
            str1 = "3"
            str2 = Str(SA * 0.15)
        End If
        If Plan = 816 And Term = 15 Then
            str1 = "4"
            str2 = Str(SA * 0.15)
        End If
        If Plan = 826 Then
            str1 = "2"
            str2 = Str(SA * 0.15) + "/" + Str(SA * 0.2)
        End If
        Ary = {str2, str1}
        Return Ary
    End Function

    ''' <summary>
    ''' Only the caption changes; Button1_Click reads RedSA and RedPre itself when clicked.
    ''' </summary>
    Private Sub RedSA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedSA.CheckedChanged
        lbl5.Text = "Projected Sum Assured"
    End Sub

    Private Sub RedPre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedPre.CheckedChanged
        lbl5.Text = "Projected Premium"
    End Sub
    Private Sub Comparision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens in premium-wise mode.
        RedSA.Checked = True
    End Sub

    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        ' Only backspace (code 8) and the digits 0 to 9 get through. Any other key is marked
        ' handled and never reaches the box, so Val later reads a whole number.
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtPre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPre.KeyPress
        ' Same digit-and-backspace filter as txtAge.
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtTerm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTerm.KeyPress
        ' Same digit-and-backspace filter as txtAge.
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Dim dobLength As Integer
    Public zenneto As Boolean
    Public sds As Double

    Private Sub txtDOB_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDOB.Leave
        ' Nothing is done when the box holds today's date written as Now.Day/Now.Month/Now.Year,
        ' which has no zero padding.
        If txtDOB.Text = Now.Day & "/" & Now.Month & "/" & Now.Year Then
        Else
            ' The flag is cleared before CalAge runs, so CalAge takes its recompute path for this
            ' call.
            q.ageEnteredBit = False
            dobLength = 0

            ' The box is read by fixed positions: characters 1-2, 4-5 and 7-10. Those three
            ' numbers go to CalAge's DD, MM and YYYY in that order.
            Dim yyyy1 As Integer = Math.Round(Val(Mid(txtDOB.Text, 1, 2)))
            Dim mm1 As Integer = Math.Round(Val(Mid(txtDOB.Text, 4, 2)))
            Dim DD1 As Integer = Math.Round(Val(Mid(txtDOB.Text, 7, 4)))

            CalAge(yyyy1, mm1, DD1)
        End If
    End Sub

    ''' <summary>
    ''' Sets txtAge from the birth-date parts and from txtDOC, which is read by the same positions.
    ''' It subtracts part by part with borrowing, then adds a year when more than five months
    ''' remain. Example: DOB 20/08/1990 and DOC 15/06/2020 borrow to 45 minus 20, then 17 minus 8
    ''' gives 9 months, and 2019 minus 1990 gives 29, which becomes 30.
    ''' </summary>
    Sub CalAge(ByVal DD, ByVal MM, ByVal YYYY)

        Dim newBit As Boolean = False

        ' When an age was already typed and the birth date is not today's date, newBit skips the
        ' recompute, and the loop below clears the flag.
        If q.ageEnteredBit Then
            If txtAge.Text <> "" Then
                If IsNumeric(txtAge.Text) Then
                    If txtDOB.Text = Now.Day & "/" & Now.Month & "/" & Now.Year Then
                    Else
                        newBit = True
                    End If
                End If
            End If
        End If


        If newBit = False Then

            Dim dobDay As Integer = DD
            Dim dobMonth As Integer = MM
            Dim dobYear As Integer = YYYY

            Dim Ryyyy As Integer = 0
            Dim Rmm As Integer = 0
            Dim RDD As Integer = 0

            Dim ffyyyy As Integer = 0
            Dim ffmm As Integer = 0
            Dim ffdd As Integer = 0


            Ryyyy = Math.Round(Val(Mid(txtDOC.Text, 1, 2)))
            Rmm = Math.Round(Val(Mid(txtDOC.Text, 4, 2)))
            RDD = Math.Round(Val(Mid(txtDOC.Text, 7, 4)))

            ' A smaller first DOC part borrows 30 from the second part.
            If Ryyyy < dobDay Then
                Ryyyy = Ryyyy + 30
                Rmm = Rmm - 1
            End If

            ffyyyy = Ryyyy - dobDay

            ' A smaller second part borrows 12 from the third part, so the year difference drops
            ' by one.
            If Rmm < dobMonth Then
                Rmm = Rmm + 12
                RDD = RDD - 1
            End If

            ffmm = Rmm - dobMonth
            ffdd = RDD - dobYear


            If ffmm > 5 Then ffdd = ffdd + 1


            txtAge.Text = ffdd.ToString
        End If

        While newBit = True
            newBit = False

            Dim ryyyy2 As Double

            Dim dob As String() = {Mid(txtDOB.Text, 1, 2), "/", Mid(txtDOB.Text, 4, 2), "/", Nothing}


            ryyyy2 = Val(Mid(txtDOB.Text, 7, 4)) - Val(txtAge.Text)
            dob(4) = ryyyy2.ToString

            q.ageEnteredBit = False

        End While


    End Sub

End Class
