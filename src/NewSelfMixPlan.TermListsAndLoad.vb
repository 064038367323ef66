' Fills the quotation form's choices in a cascade driven by the number typed in txtPlan. addTerm
' first resets the form through doCrear, then decides which of txtSA, txtPrm or txtMat is open and
' fills CbTerm with the terms allowed for that plan and the age in txtAge. addPPT reads the
' selected term and fills CbPPT, and addMode reads the selected paying term and fills CbMode, so
' the three must run in that order. Each of them ends by selecting its first item. Every plan code
' is tested in its own If, so a code that matches no branch leaves that list empty. The Load
' handler seeds txttitle, ComboTRH and the quotation ID, and the radio and KeyPress handlers keep
' one amount box editable and limit typing in it to digits.
Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    ''----------------------------------------Terms Part------------------------
    Private Sub addTerm()

        ' doCrear empties CbTerm, CbPPT, CbMode and the amount boxes, so the Items.Add calls below
        ' build on empty lists; this runs even when txtPlan is blank, which leaves the form
        ' cleared with nothing chosen.
        doCrear()

        If txtPlan.Text = "" Then
        Else

            txtFAB.Text = "0"
            ' Val reads only the leading number of the text, so text with no leading digits gives
            ' 0, which matches none of the plan codes below.
            Dim getPln As Integer = Val(txtPlan.Text)

            ' Plan 189 opens only the premium input and sets txtAnnuity to 1 with btnAnnuty
            ' enabled. Every other code gets all three inputs with RadioSA checked and the annuity
            ' fields cleared, and the 935 and 818 blocks below then override this default, so they
            ' must stay after it.
            If getPln = 189 Then
                btnAnnuty.Enabled = True
                txtAnnuity.Text = "1"
                RadioSA.Enabled = False
                RadioMat.Enabled = False
                RadioPrm.Enabled = True
                RadioPrm.Checked = True

            Else
                RadioSA.Enabled = True
                RadioMat.Enabled = True
                RadioPrm.Enabled = True
                ' Checking a radio raises CheckedChanged both on it and on the sibling it
                ' unchecks, and those handlers blank txtSA, txtPrm and txtMat.
                RadioSA.Checked = True
                txtAnnuity.Text = ""
                btnAnnuty.Enabled = False

            End If

            ' This runs after the else branch above, so for 935 it undoes that default: only the
            ' premium input stays open, and CheckBox1 is disabled as well.
            If getPln = 935 Then
                btnAnnuty.Enabled = False
                txtAnnuity.Text = ""
                RadioSA.Enabled = False
                CheckBox1.Enabled = False
                RadioMat.Enabled = False
                RadioPrm.Enabled = True
                RadioPrm.Checked = True
            End If

            ' Plan 818 has already passed through the else branch above, which disabled btnAnnuty
            ' and cleared txtAnnuity, and this block turns them back on. Every other plan resets
            ' ComboBox1 to index 0 and hides PnelReturn, so ComboBox1 needs at least five items
            ' for index 4.
            If getPln = 818 Then
                btnAnnuty.Enabled = True
                txtAnnuity.Text = "1"
                RadioSA.Enabled = True
                RadioMat.Enabled = True
                RadioPrm.Enabled = True
                RadioSA.Checked = True
                ComboBox1.SelectedIndex = 4
                PnelReturn.Visible = True
            Else
                ComboBox1.SelectedIndex = 0
                PnelReturn.Visible = False

            End If

            ' minTerm is 18 minus the age for ages 0 to 7 and 10 for any age above 7, so age 3
            ' gives 15; a negative age leaves it at 0. Only plan 917 uses it.
            Dim minTerm As Integer = 0
            Dim PolAge As Integer = Val(txtAge.Text)

            If PolAge = 0 Then minTerm = 18
            If PolAge = 1 Then minTerm = 17
            If PolAge = 2 Then minTerm = 16
            If PolAge = 3 Then minTerm = 15
            If PolAge = 4 Then minTerm = 14
            If PolAge = 5 Then minTerm = 13
            If PolAge = 6 Then minTerm = 12
            If PolAge = 7 Then minTerm = 11
            If PolAge > 7 Then minTerm = 10

            ' Plans 189 and 945 get this single term, which runs to age 100, so age 30 gives 70.
            Dim CurrTerm As Integer = 100 - PolAge

            ' Term(a, b, c) offers each term from a to b whose sum with the age is at most c,
            ' while the TermNNN helpers pick fixed lists by age band.
            If getPln = 914 Then Term(12, 35, 75)
            If getPln = 915 Then Term(15, 35, 75)
            If getPln = 916 Then Term916(PolAge)
            If getPln = 917 Then Term(minTerm, 25, 75)
            If getPln = 818 Then Term818(PolAge)
            If getPln = 920 Then Term(20, 20, 70)
            If getPln = 921 Then Term(25, 25, 70)
            If getPln = 922 Then Term(5, 25, 65)
            If getPln = 823 Then Term(5, 35, 70)
            If getPln = 826 Then Term(12, 12, 57)
            If getPln = 827 Then Term(10, 20, 70)
            If getPln = 930 Then Term830(PolAge)
            If getPln = 932 Then Term832(PolAge)
            If getPln = 931 Then Term(12, 12, 62)
            If getPln = 933 Then Term(13, 25, 65)
            If getPln = 934 Then Term832(PolAge)
            If getPln = 835 Then Term(10, 20, 60)
            If getPln = 936 Then Term836(PolAge)
            If getPln = 937 Then Term(15, 15, 60)
            If getPln = 938 Then Term(12, 20, 65)
            If getPln = 941 Then Term841(PolAge)
            If getPln = 189 Then CbTerm.Items.Add(CurrTerm)
            If getPln = 943 Then Term(10, 20, 70)
            If getPln = 944 Then Term(10, 20, 70)
            If getPln = 945 Then CbTerm.Items.Add(CurrTerm)
            If getPln = 946 Then CbTerm.Items.Add("12")
            If getPln = 905 Then Term905(PolAge)
            If getPln = 947 Then Term847(PolAge)
            If getPln = 948 Then Term847(PolAge)
            If getPln = 953 Then Term(10, 18, 75)

            ' For 861 the highest term-plus-age is 80 when the age is over 65 and 75 otherwise, so
            ' age 70 allows only term 10 and age 60 allows 10 to 15.
            If getPln = 860 Then TermlistNew(15, 20, 18, 75, PolAge)
            If getPln = 861 Then
                If PolAge > 65 Then
                    TermlistNew(10, 25, 18, 80, PolAge)
                Else
                    TermlistNew(10, 25, 18, 75, PolAge)
                End If
            End If

            ' CbTerm must hold at least one item here; a code with no branch above, or an age that
            ' leaves no term in range (plan 818 at age 61), leaves it empty and this assignment
            ' throws. BonusRate and FAB run only after the first term is selected.
            CbTerm.SelectedIndex = 0
            BonusRate()
            FAB()


        End If

    End Sub


    ''' <summary>
    ''' Tests terms 10 to 30, because X is raised before each test: 9 is never added and 30 is. It
    ''' keeps each term whose sum with the age is from 50 to 75, so age 50 gives 10 to 25 and age 20
    ''' gives only 30.
    ''' </summary>
    Private Sub Term905(ByVal ages As Integer)

        Dim X As Integer = 9
        While X < 30
            X = X + 1

            If X + ages >= 76 Or X + ages <= 49 Then
            Else
                CbTerm.Items.Add(Convert.ToString(X))
            End If

        End While

    End Sub

    ''' <summary>
    ''' The age bands don't overlap, so exactly one list is added: 9, 12 and 15 up to age 60, 9 and
    ''' 12 for ages 61 to 63, and only 9 from 64.
    ''' </summary>
    Private Sub Term916(ByVal ages As Integer)

        If ages <= 60 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
            CbTerm.Items.Add("15")
        End If


        If ages = 61 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
        End If


        If ages = 62 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")

        End If

        If ages = 63 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")

        End If

        If ages >= 64 Then
            CbTerm.Items.Add("9")
        End If

    End Sub


    ''' <summary>
    ''' Runs a fixed num2 - num1 + 1 passes, with num1 stepping alongside X, so each candidate from
    ''' num1 to num2 is tested once and kept if it plus the age is at most num3. Term(12, 35, 75) at
    ''' age 50 adds 12 to 25. If num1 exceeds num2, nothing is added. Items are added as Integers,
    ''' not as strings like the list helpers add.
    ''' </summary>
    Private Sub Term(ByVal num1 As Integer, ByVal num2 As Integer, ByVal num3 As Integer)

        For X = num1 To (num2 + 1) - 1

            ' The age is read again from txtAge on each pass rather than taken as an argument.
            If num1 + Val(txtAge.Text) <= num3 Then
                CbTerm.Items.Add(num1)
                num1 = num1 + 1
            Else
                num1 = num1 + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Steps like Term but also checks a lower bound: a term from StartTerm to EndTerm is kept when
    ''' CurrAge plus the term lies from MinAgeMat to MaxAgeMat. For plan 860 at age 2 this adds 16
    ''' to 20, since 15 + 2 = 17 is below 18.
    ''' </summary>
    Sub TermlistNew(ByVal StartTerm As Integer, ByVal EndTerm As Integer, ByVal MinAgeMat As Integer, ByVal MaxAgeMat As Integer, ByVal CurrAge As Integer)
        Dim ListMTerm As List(Of String) = New List(Of String)()

        For x As Integer = StartTerm To EndTerm


            If StartTerm + CurrAge >= MinAgeMat AndAlso StartTerm + CurrAge <= MaxAgeMat Then
                CbTerm.Items.Add(StartTerm)
                StartTerm = StartTerm + 1
            Else
                StartTerm = StartTerm + 1

            End If


        Next

    End Sub

    ''' <summary>
    ''' Tests 5 to 35 and keeps each term whose sum with the age is from 55 to 65, so age 40 gives
    ''' 15 to 25 and age 60 only 5; from age 61 nothing fits.
    ''' </summary>
    Private Sub Term818(ByVal ages As Integer)


        Dim X As Integer = 4
        While X < 35
            X = X + 1

            If X + ages >= 66 Or X + ages <= 54 Then
            Else
                CbTerm.Items.Add(Convert.ToString(X))
            End If

        End While
    End Sub

    ''' <summary>
    ''' Uses the same age bands and lists as Term916.
    ''' </summary>
    Private Sub Term816(ByVal ages As Integer)

        If ages <= 60 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
            CbTerm.Items.Add("15")
        End If


        If ages = 61 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
        End If


        If ages = 62 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
        End If

        If ages = 63 Then
            CbTerm.Items.Add("9")
            CbTerm.Items.Add("12")
        End If

        If ages >= 64 Then
            CbTerm.Items.Add("9")
        End If

    End Sub

    ''' <summary>
    ''' Adds 16, 20 and 24 up to age 41, then 16 and 20 for ages 42 to 45, and only 16 from 46.
    ''' addPPT maps these three terms to paying terms 10, 12 and 15.
    ''' </summary>
    Private Sub Term841(ByVal ages As Integer)

        If ages <= 41 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
            CbTerm.Items.Add("24")
        End If


        If ages = 42 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If


        If ages = 43 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If

        If ages = 44 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If

        If ages = 45 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("20")
        End If

        If ages >= 46 Then
            CbTerm.Items.Add("16")
        End If

    End Sub

    ''' <summary>
    ''' Adds 14 to 20 in steps of 2 up to age 45, then drops the top term at 46, again at 49 and
    ''' again at 52, so from 52 only 14 is left. addPPT maps each term to one 4 shorter.
    ''' </summary>
    Private Sub Term847(ByVal ages As Integer)

        If ages <= 45 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
            CbTerm.Items.Add("20")
        End If


        If ages = 46 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
        End If


        If ages = 47 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
        End If

        If ages = 48 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("18")
        End If

        If ages = 49 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
        End If

        If ages = 50 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
        End If

        If ages = 51 Then
            CbTerm.Items.Add("14")
            CbTerm.Items.Add("16")
        End If

        If ages >= 52 Then
            CbTerm.Items.Add("14")
        End If

    End Sub

    ''' <summary>
    ''' Adds 16, 21 and 25 up to age 50, then 16 and 21 for ages 51 to 54, and only 16 from 55;
    ''' addPPT maps these to 10, 15 and 16.
    ''' </summary>
    Private Sub Term836(ByVal ages As Integer)

        If ages <= 50 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
            CbTerm.Items.Add("25")
        End If


        If ages = 51 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If


        If ages = 52 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If

        If ages = 53 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If

        If ages = 54 Then
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If


        If ages >= 55 Then
            CbTerm.Items.Add("16")
        End If

    End Sub

    ''' <summary>
    ''' Adds 12, 16 and 21 up to age 54, then 12 and 16 for ages 55 to 59, and only 12 from 60. The
    ''' plan 930 branch of addPPT has no entry for term 21 at ages 58 and 59, and this band never
    ''' offers it there.
    ''' </summary>
    Private Sub Term830(ByVal ages As Integer)

        If ages <= 54 Then
            CbTerm.Items.Add("12")
            CbTerm.Items.Add("16")
            CbTerm.Items.Add("21")
        End If

        If ages >= 55 And ages <= 59 Then
            CbTerm.Items.Add("12")
            CbTerm.Items.Add("16")
        End If

        If ages >= 60 Then
            CbTerm.Items.Add("12")
        End If


    End Sub


    ''' <summary>
    ''' Adds the single term 25 minus the age, so age 10 gives 15; the value is added as it comes
    ''' out, which makes age 25 give "0" and age 30 give "-5".
    ''' </summary>
    Private Sub Term832(ByVal ages As Integer)


        Dim vv As String = 25 - ages
        CbTerm.Items.Add(vv)


    End Sub

    ''' <summary>
    ''' Rebuilds CbPPT from the plan code, the age and the term now selected in CbTerm, so it must
    ''' run after addTerm has filled and selected CbTerm; addMode in turn reads the paying term
    ''' chosen here.
    ''' </summary>
    Private Sub addPPT()

        CbPPT.Items.Clear()
        Dim getPln As Integer = Val(txtPlan.Text)
        Dim PolAge As Integer = Val(txtAge.Text)
        ' tPay is the selected term read with Val, so a blank CbTerm gives 0 and none of the
        ' term-based branches match.
        Dim tPay As Integer = Val(CbTerm.Text)

        ' For these plans the paying term is the term itself.
        If getPln = 914 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 915 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 922 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 823 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 827 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 932 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 835 Then CbPPT.Items.Add(CbTerm.Text)

        ' These plans get a single paying term of 1, and so do 937 and 946 below.
        If getPln = 916 Then CbPPT.Items.Add("1")
        If getPln = 917 Then CbPPT.Items.Add("1")
        If getPln = 931 Then CbPPT.Items.Add("1")
        If getPln = 826 Then CbPPT.Items.Add("1")
        If getPln = 189 Then CbPPT.Items.Add("1")

        If getPln = 920 Then CbPPT.Items.Add("15")
        If getPln = 921 Then CbPPT.Items.Add("20")

        ' Plan 818 offers both the full term and 1, with the term first, so SelectedIndex 0 picks
        ' it; addMode offers Single only when 1 is chosen.
        If getPln = 818 Then
            CbPPT.Items.Add(CbTerm.Text)
            CbPPT.Items.Add("1")
        End If

        ' Below 58 the choice is 8 or 9; at 58 or 59, term 12 allows only 9 and term 16 allows 8
        ' or 9; from 60 only 9 is offered.
        If getPln = 930 Then
            If PolAge <= 57 Then
                CbPPT.Items.Add("8")
                CbPPT.Items.Add("9")
            End If
            If PolAge = 58 Or PolAge = 59 Then

                If tPay = 12 Then CbPPT.Items.Add("9")
                If tPay = 16 Then
                    CbPPT.Items.Add("8")
                    CbPPT.Items.Add("9")
                End If

            End If
            If PolAge >= 60 Then
                CbPPT.Items.Add("9")
            End If
        End If

        ' These four windows overlap and test the age, not the term: age 42 gets 15, 20 and 25,
        ' age 12 gets 20, 25 and 30, and an age above 55 matches none.
        If getPln = 945 Then

            If PolAge >= 15 And PolAge <= 55 Then
                CbPPT.Items.Add("15")
            End If
            If PolAge >= 10 And PolAge <= 50 Then
                CbPPT.Items.Add("20")
            End If

            If PolAge >= 5 And PolAge <= 45 Then
                CbPPT.Items.Add("25")
            End If

            If PolAge >= 0 And PolAge <= 40 Then
                CbPPT.Items.Add("30")
            End If

        End If

        ' Val returns a Double, so these items are numbers rather than text; plan 934 at age 10
        ' has term 15 and so paying term 10.
        If getPln = 933 Then CbPPT.Items.Add(Val(CbTerm.Text) - 3)
        If getPln = 934 Then CbPPT.Items.Add(Val(CbTerm.Text) - 5)

        ' Only terms 16, 21 and 25 have a mapping, and these are the three that Term836 offers.
        If getPln = 936 And tPay = 16 Then CbPPT.Items.Add("10")
        If getPln = 936 And tPay = 21 Then CbPPT.Items.Add("15")
        If getPln = 936 And tPay = 25 Then CbPPT.Items.Add("16")

        If getPln = 937 Then CbPPT.Items.Add("1")

        If getPln = 938 Then CbPPT.Items.Add(CbTerm.Text)

        If getPln = 941 Then
            If tPay = 16 Then CbPPT.Items.Add("10")
            If tPay = 20 Then CbPPT.Items.Add("12")
            If tPay = 24 Then CbPPT.Items.Add("15")
        End If


        If getPln = 943 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 944 Then CbPPT.Items.Add(CbTerm.Text)
        If getPln = 946 Then CbPPT.Items.Add("1")

        ' Each term from Term847 maps to a paying term 4 shorter.
        If getPln = 947 Or getPln = 948 Then

            If tPay = 14 Then CbPPT.Items.Add("10")
            If tPay = 16 Then CbPPT.Items.Add("12")
            If tPay = 18 Then CbPPT.Items.Add("14")
            If tPay = 20 Then CbPPT.Items.Add("16")
        End If

        If getPln = 905 Then CbPPT.Items.Add(CbTerm.Text)

        ' Up to age 44 the order is 5 then 1, so 5 is selected by default.
        If getPln = 953 Then
            If PolAge <= 44 Then
                CbPPT.Items.Add("5")
                CbPPT.Items.Add("1")
            Else
                CbPPT.Items.Add("5")

            End If
        End If

        ' The paying term for 860 is the term minus 5, so term 18 gives 13.
        If getPln = 860 Then CbPPT.Items.Add(Val(CbTerm.Text) - 5)

        If getPln = 861 Then
            If PolAge > 65 Then
                CbPPT.Items.Add("1")
            Else
                CbPPT.Items.Add("5")
                CbPPT.Items.Add("1")
            End If
        End If

        ' As in addTerm, CbPPT needs at least one item for this to succeed.
        CbPPT.SelectedIndex = 0
        FAB()


    End Sub


    ''' <summary>
    ''' Rebuilds CbMode with the payment frequencies for the plan and for the paying term selected
    ''' in CbPPT, so it runs after addPPT. Single-pay choices get only Single; the others get Yearly
    ''' and Half-Yearly, and most of them also get Quarterly and ECS/SSS.
    ''' </summary>
    Private Sub addMode()

        CbMode.Items.Clear()

        Dim getPln As Integer = Val(txtPlan.Text)
        Dim PolAge As Integer = Val(txtAge.Text)
        Dim PolPPT As Integer = Val(CbPPT.Text)

        ' And binds tighter than Or in VB, so this reads as 861 with paying term 5, or any of the
        ' listed codes; 861 with paying term 1 falls to the Single branch below.
        If getPln = 861 And PolPPT = 5 Or getPln = 860 Or getPln = 914 Or getPln = 915 Or getPln = 920 Or getPln = 921 Or getPln = 827 Or getPln = 930 Or getPln = 932 Or getPln = 933 Or getPln = 934 Or getPln = 835 Or getPln = 936 Or getPln = 938 Or getPln = 941 Or getPln = 943 Or getPln = 944 Or getPln = 945 Or getPln = 947 Or getPln = 948 Then
            CbMode.Items.Add("Yearly")
            CbMode.Items.Add("Half-Yearly")
            CbMode.Items.Add("Quarterly")
            CbMode.Items.Add("ECS/SSS")
        End If

        If getPln = 922 Or getPln = 823 Or getPln = 905 Then
            CbMode.Items.Add("Yearly")
            CbMode.Items.Add("Half-Yearly")

        End If

        If getPln = 861 And PolPPT = 1 Or getPln = 916 Or getPln = 917 Or getPln = 826 Or getPln = 189 Or getPln = 931 Or getPln = 937 Or getPln = 946 Then
            CbMode.Items.Add("Single")

        End If


        ' For 818 and 953 the modes follow the paying term: 1 gives Single, and any other value
        ' gives the four regular modes.
        If getPln = 818 Or getPln = 953 Then
            If PolPPT = 1 Then
                CbMode.Items.Add("Single")
            Else
                CbMode.Items.Add("Yearly")
                CbMode.Items.Add("Half-Yearly")
                CbMode.Items.Add("Quarterly")
                CbMode.Items.Add("ECS/SSS")
            End If
        End If

        ' Yearly or Single is first and so becomes the default; CbMode must hold at least one item
        ' here.
        CbMode.SelectedIndex = 0
        FAB()

    End Sub


    ''' <summary>
    ''' Runs when the form loads. It hides two groups through ShowHide845 and ShowHidePWB, seeds
    ''' txttitle and ComboTRH, takes QID from Common.CountNextValue("NewQuotations") and passes the
    ''' form to NewSinglePlan.TR_CR_NOT_SHOW.
    ''' </summary>
    Private Sub NewSelfMixPlan_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ShowHide845("H")
        ShowHidePWB("H")

        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        ' The empty entry allows the title to be left blank.
        txttitle.Items.Add("")
        txttitle.Text = "Mr."
        ' If RadioSA was not already checked, this raises its handler, which leaves only txtSA
        ' enabled.
        RadioSA.Checked = True

        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "30.9"
        QID.Text = Common.CountNextValue("NewQuotations")
        NewSinglePlan.TR_CR_NOT_SHOW(Me)

        ' These combos get no items here, so each must already hold at least one for index 0 to be
        ' valid.
        ComboFor834.SelectedIndex = 0
        ComboFor905.SelectedIndex = 0
        ComboSex.SelectedIndex = 0

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    ''' <summary>
    ''' Runs both when RadioSA is checked and when it is unchecked, without testing Checked, and
    ''' always empties all three amount boxes, so switching between sum assured, premium and
    ''' maturity discards whatever was typed.
    ''' </summary>
    Private Sub RadioSA_CheckedChanged(sender As Object, e As EventArgs) Handles RadioSA.CheckedChanged
        txtSA.Enabled = True
        txtPrm.Enabled = False
        txtMat.Enabled = False
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMat.Text = ""
    End Sub


    ''' <summary>
    ''' Same as the RadioSA handler, but leaves only txtPrm enabled.
    ''' </summary>
    Private Sub RadioPrm_CheckedChanged(sender As Object, e As EventArgs) Handles RadioPrm.CheckedChanged
        txtSA.Enabled = False
        txtPrm.Enabled = True
        txtMat.Enabled = False
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMat.Text = ""

    End Sub

    ''' <summary>
    ''' Same as the RadioSA handler, but leaves only txtMat enabled.
    ''' </summary>
    Private Sub RadioMat_CheckedChanged(sender As Object, e As EventArgs) Handles RadioMat.CheckedChanged
        txtSA.Enabled = False
        txtPrm.Enabled = False
        txtMat.Enabled = True
        txtSA.Text = ""
        txtPrm.Text = ""
        txtMat.Text = ""
    End Sub

    ''' <summary>
    ''' Lets through only backspace (8) and the digits 0 to 9 (48 to 57). Any other key, including a
    ''' decimal point or minus sign, is marked Handled and never reaches the box, so only whole
    ''' amounts can be typed.
    ''' </summary>
    Private Sub txtSA_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtSA.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same digit-and-backspace filter as txtSA.
    ''' </summary>
    Private Sub txtPrm_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtPrm.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same digit-and-backspace filter as txtSA.
    ''' </summary>
    Private Sub txtMat_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtMat.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Resets the form before addTerm builds new lists. It unticks CheckPWB, empties CbTerm, CbPPT
    ''' and CbMode, and blanks txtBonus, txtFAB, txtLoyal, the three amount boxes and every Sa, Yly,
    ''' Hly, Qly, Ecs and Sgl result box. It clears only text and list items and leaves enabled
    ''' states and radio choices to addTerm.
    ''' </summary>
    Private Sub doCrear()

        CheckPWB.Checked = False

        CbTerm.Items.Clear()
        CbPPT.Items.Clear()
        CbMode.Items.Clear()

        txtBonus.Text = ""
        txtFAB.Text = ""
        txtLoyal.Text = ""

        txtSA.Text = ""
        txtPrm.Text = ""
        txtMat.Text = ""

        txtSaBSA.Text = ""
        txtYlyBSA.Text = ""
        txtHlyBSA.Text = ""
        txtQlyBSA.Text = ""
        txtEcsBSA.Text = ""
        txtSglBSA.Text = ""

        txtSaASA.Text = ""
        txtYlyASA.Text = ""
        txtHlyASA.Text = ""
        txtQlyASA.Text = ""
        txtEcsASA.Text = ""
        txtSglASA.Text = ""

        txtSaTR.Text = ""
        txtYlyTR.Text = ""
        txtHlyTR.Text = ""
        txtQlyTR.Text = ""
        txtEcsTR.Text = ""
        txtSglTR.Text = ""

        txtSaCIR.Text = ""
        txtYlyCIR.Text = ""
        txtHlyCIR.Text = ""
        txtQlyCIR.Text = ""
        txtEcsCIR.Text = ""
        txtSglCIR.Text = ""

        txtSaAD.Text = ""
        txtYlyAD.Text = ""
        txtHlyAD.Text = ""
        txtQlyAD.Text = ""
        txtEcsAD.Text = ""
        txtSglAD.Text = ""

        txtYlyAE.Text = ""
        txtHlyAE.Text = ""
        txtQlyAE.Text = ""
        txtEcsAE.Text = ""
        txtSglAE.Text = ""

        txtYlyST.Text = ""
        txtHlyST.Text = ""
        txtQlyST.Text = ""
        txtEcsST.Text = ""
        txtSglST.Text = ""

        txtYlyPWB.Text = ""
        txtHlyPWB.Text = ""
        txtQlyPWB.Text = ""
        txtEcsPWB.Text = ""
        txtSglPWB.Text = ""

        txtYlyTotal.Text = ""
        txtHlyTotal.Text = ""
        txtQlyTotal.Text = ""
        txtEcsTotal.Text = ""
        txtSglTotal.Text = ""


    End Sub

End Class
