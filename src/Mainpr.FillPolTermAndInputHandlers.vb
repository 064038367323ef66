' Sets up a life-insurance quotation form: it fills the term and premium-paying-term lists for a
' chosen plan, projects a yearly accumulated maturity value, looks up a parent-life rate and
' reacts to form edits. FillPolTerm reads plan limits from PlanDB and the age text boxes, and each
' plan code has its own rule for which terms are offered. The date and age boxes share flag
' fields: a KeyUp handler sets a flag, and the matching LostFocus handler recalculates ages and
' reruns the plan display only when that flag is set. The two calculation routines each open a new
' OleDb connection per query against the m.strConnXLDB source and close it after reading one row.
Imports System.Data.OleDb
Imports System.Data.SQLite


Imports PdfSharp.Xps
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp


Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the choices in ComboPolTerm and ComboPPT for plancode from the ages in txtLBD,
    ''' txtLBD2, txtNBD or txtEntryAge, depending on the plan. For some plans it also rebuilds
    ''' ComboMode. Any code not matched below falls through to the generic PlanDB min/max term
    ''' range.
    ''' </summary>
    Private Sub FillPolTerm(ByVal plancode)

        Dim minpolterm = PlanDB.MinimumTerm(plancode)
        Dim MaxPOlterm = PlanDB.MaximumTerm(plancode)
        Dim PremiumAge = PlanDB.PremiumAge(plancode)


        ' Both lists start empty for every plan, so a branch that adds nothing, such as an age
        ' refusal, leaves them blank.
        ComboPolTerm.Items.Clear()
        ComboPPT.Items.Clear()
        ComboPolTerm.Text = ""
        ComboPPT.Text = ""


        If plancode = "41" Then

            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            ' The loop adds 1 before testing, so the first term tried is 30 minus the age. Only
            ' terms ending at ages 30, 35, 40, 45 or 50 and lying from 13 to 50 are kept. For age
            ' 20 the candidates are 10, 15, 20, 25 and 30, and 10 is dropped.
            Dim term As Integer = CInt(30 - Val(Me.txtLBD.Text)) - 1
            Do While term <= 50
                term = term + 1
                If (term + Val(Me.txtLBD.Text) = 30 Or term + Val(Me.txtLBD.Text) = 35 Or term + Val(Me.txtLBD.Text) = 40 Or term + Val(Me.txtLBD.Text) = 45 Or term + Val(Me.txtLBD.Text) = 50) _
                   AndAlso (term < 51 And term > 12) Then
                    ComboPolTerm.Items.Add(term)
                End If
            Loop

        ElseIf plancode = "50" Then

            ComboPolTerm.Text = ""
            ComboPPT.Text = ""
            ComboPolTerm.Items.Clear()
            ' Same pattern with target ages 25 to 50 and terms above 10. For age 20 the candidates
            ' are 5, 10, 15, 20, 25 and 30, and only 15 to 30 survive.
            Dim term As Integer = CInt(25 - Val(Me.txtLBD.Text)) - 1
            Do While term <= 50
                term = term + 1
                If (term + Val(Me.txtLBD.Text) = 25 Or term + Val(Me.txtLBD.Text) = 30 Or term + Val(Me.txtLBD.Text) = 35 Or term + Val(Me.txtLBD.Text) = 40 Or term + Val(Me.txtLBD.Text) = 45 Or term + Val(Me.txtLBD.Text) = 50) _
                   AndAlso (term < 51 And term > 10) Then
                    ComboPolTerm.Items.Add(term)
                End If
            Loop

        ElseIf plancode = "167" Then

            ' Below 18 only the message is shown and both lists stay empty.
            If Val(Me.txtLBD.Text) < 18 Then
                MsgBox("Age less than 18 years.  Jeevan Pramukh cannot be allowed.", MsgBoxStyle.Information, m.strCompany)

            Else

                ComboPolTerm.Items.Add("05")
                ComboPolTerm.Items.Add("10")
                ComboPolTerm.Items.Add("15")
                ComboPolTerm.Items.Add("20")
                ComboPolTerm.Items.Add("25")
                ComboPPT.Items.Add("03")
                ComboPPT.Items.Add("04")
                ComboPPT.Items.Add("05")
            End If

        ElseIf plancode = "807" Then

            ' Uses the second life's age in txtLBD2. Terms start at 8 and run while age plus term
            ' stays within 25, so age 10 gives 8 to 15 and age 17 gives only 8.
            If Val(Me.txtLBD2.Text) > 17 Then
                MsgBox("Plan cannot be given. Child age not between 0-17", MsgBoxStyle.Information, m.strCompany)

            Else
                Dim pt As Integer = 8
                Do While Val(Me.txtLBD2.Text) + pt <= 25
                    ComboPolTerm.Items.Add(pt)
                    ComboPPT.Items.Add(pt)
                    pt = pt + 1
                Loop
            End If

        ElseIf plancode = "89" Or plancode = "089" Then

            Dim maturitylimit As Integer = 70
            Dim termlimit As Integer = 15

            ' Starts at 15 rather than minpolterm, and caps maturity at age 70. Entry age 40 gives
            ' terms 15 to 30 if MaxPOlterm allows. The GoTo only skips to Next, so the loop keeps
            ' running past the first failing term.
            For term As Integer = 15 To MaxPOlterm
                If term + Val(Me.txtEntryAge.Text) <= maturitylimit Then

                    ComboPolTerm.Items.Add(term)
                    ComboPPT.Items.Add(term)

                Else
                    GoTo jumpnext

                End If
jumpnext:


            Next

        ElseIf Val(plancode) = 165 Then


            For term As Integer = minpolterm To MaxPOlterm
                If term + Val(Me.txtEntryAge.Text) <= PremiumAge Then

                    ComboPolTerm.Items.Add(term)
                    ComboPPT.Items.Add(term)

                Else
                    GoTo jumpnext1

                End If
jumpnext1:


            Next

        ElseIf Val(plancode) = 2 Then

            ' Term and premium term are 80 minus the age, floored at 40 and 35. Age 30 gives 50
            ' for both, while age 45 gives 35 raised to 40 for the term and 35 for the premium
            ' term.
            Dim polterm As Integer = (80 - Val(Me.txtNBD.Text))
            Dim PPT As Integer = (80 - Val(Me.txtNBD.Text))

            If polterm < 40 Then
                polterm = 40
            End If

            If PPT < 35 Then
                PPT = 35
            End If

            ComboPolTerm.Items.Clear()
            ComboPolTerm.Items.Add(polterm)
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add(PPT)

            ComboPolTerm.Text = polterm
            ComboPPT.Text = PPT
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboMode.Items.Add("Monthly")


        ElseIf Val(plancode) = 5 Then
            Dim polterm As Integer

            ComboPolTerm.Items.Clear()
            ComboPPT.Items.Clear()

            ' Only one term is offered, 80 minus age with a floor of 40. The premium terms run
            ' from 5 up to that term, kept only while below 36 and while age plus premium term is
            ' below 71. Age 40 gives premium terms 5 to 30.
            polterm = (80 - Val(Me.txtNBD.Text))

            If polterm < 40 Then
                polterm = 40
            End If

            ComboPolTerm.Items.Add(polterm)
            ComboPolTerm.Text = polterm.ToString

            Dim pt As Integer = 4
            Do While pt < polterm
                pt = pt + 1

                If pt < 36 AndAlso (Val(Me.txtNBD.Text) + pt) < 71 Then

                    ComboPPT.Items.Add(pt)
                End If
            Loop

            ' The premium term is left unselected so the user must choose it.
            ComboPPT.Text = ""

        ElseIf Val(plancode) = 8 Then

            Dim polterm As Integer

            ComboPolTerm.Items.Clear()
            ComboPPT.Items.Clear()

            ' A single-premium variant: fixed term as for plan 5, premium term 1, and only the
            ' Single mode offered.
            polterm = (80 - Val(Me.txtNBD.Text))

            If polterm < 40 Then
                polterm = 40
            End If

            ComboPolTerm.Items.Add(polterm)
            ComboPolTerm.Text = polterm.ToString

            ComboPPT.Items.Add("1")
            ComboPPT.Text = "1"

            ComboMode.Text = "Single"
            ComboMode.Items.Clear()
            ComboMode.Items.Add("Single")

        ElseIf Val(plancode) = "114" Then

            ComboPolTerm.Items.Clear()

            ' Each term is kept only if the age at maturity is below 76. Age 50 keeps 10, 15 and
            ' 20.
            If Val(Me.txtNBD.Text) + 10 < 76 Then ComboPolTerm.Items.Add("10")
            If Val(Me.txtNBD.Text) + 15 < 76 Then ComboPolTerm.Items.Add("15")
            If Val(Me.txtNBD.Text) + 20 < 76 Then ComboPolTerm.Items.Add("20")
            If Val(Me.txtNBD.Text) + 30 < 76 Then ComboPolTerm.Items.Add("30")
            If Val(Me.txtNBD.Text) + 35 < 76 Then ComboPolTerm.Items.Add("35")

            ComboPPT.Items.Clear()

            ComboMode.Items.Clear()
            ComboMode.Items.Add("Yearly")
            ComboMode.Items.Add("Half-Yearly")
            ComboMode.Items.Add("Quarterly")
            ComboMode.Items.Add("M-ECS/SSS")
            ComboMode.Items.Add("Monthly")
            txtBonusRate.Text = "100"


        ElseIf plancode = "168" Then

            ComboPolTerm.Items.Clear()
            ComboPPT.Items.Clear()
            Dim pt As Integer = 5
            ' Terms from 5 to 25 are offered while age plus term stays below 71. Age 50 gives 5 to
            ' 20. ComboPPT is left empty here.
            Do While (pt + Val(Me.txtNBD.Text)) < 71
                If pt <= 25 Then
                    ComboPolTerm.Items.Add(pt)
                End If
                pt = pt + 1
            Loop

            ComboPPT.Enabled = True

        ElseIf plancode = "186" Then

            For term As Integer = minpolterm To MaxPOlterm
                If term + Val(Me.txtNBD.Text) <= PremiumAge Then

                    ComboPolTerm.Items.Add(term)
                    ComboPPT.Items.Add(term)

                Else
                    GoTo jumpnext2

                End If
jumpnext2:


            Next

            ' The premium-term entries added by the loop above are discarded and replaced by the
            ' fixed choices 3, 4 and 5.
            ComboPPT.Items.Clear()
            ComboPPT.Items.Add("03")
            ComboPPT.Items.Add("04")
            ComboPPT.Items.Add("05")
            ComboPPT.Text = ""

        ElseIf plancode = "178" Then

            ComboPolTerm.Items.Clear()

            ' Each term that lets the entry age reach 18 is added and becomes the shown text, so
            ' the last qualifying term is displayed. Entry age 5 skips 10 and adds 15 and 20,
            ' leaving "20" shown.
            If Val(txtEntryAge.Text) + 10 >= 18 Then
                ComboPolTerm.Items.Add("10")
                ComboPolTerm.Text = "10"
            End If

            If Val(txtEntryAge.Text) + 15 >= 18 Then
                ComboPolTerm.Items.Add("15")
                ComboPolTerm.Text = "15"
            End If

            If Val(txtEntryAge.Text) + 20 < 18 Then
                Exit Sub
            End If

            ComboPolTerm.Items.Add("20")
            ComboPolTerm.Text = "20"

        Else


            For term As Integer = minpolterm To MaxPOlterm
                If term + Val(Me.txtNBD.Text) <= PremiumAge Then

                    ComboPolTerm.Items.Add(term)
                    ComboPPT.Items.Add(term)

                Else
                    GoTo jumpnext3

                End If
jumpnext3:


            Next

        End If

        ' The plan-5 term list is rebuilt from txtEntryAge instead of txtNBD. The text comparison
        ' matches only the exact string "5", so a code such as "005" keeps the list built above.
        If StrComp(plancode, "5", CompareMethod.Text) = 0 Then

            ComboPolTerm.Items.Clear()
            ComboPolTerm.Items.Add(80 - Val(Me.txtEntryAge.Text))
            ComboPolTerm.SelectedIndex = 0

        End If


    End Sub

    ''' <summary>
    ''' Projects the maturity value year by year for a premium AP. Each year's premium, after a
    ''' loading and a mortality charge, is added to the running fund and grown by an interest
    ''' factor. The result is written to txtMatAmt, and it feeds CalIRR when both it and AP are
    ''' positive.
    ''' </summary>
    Private Sub FindInstantMaturity805806(ByVal AP)

        Dim PT As Integer = Val(ComboPolTerm.Text)
        Dim EntryAge As Integer = Val(txtEntryAge.Text)
        Dim i As Integer = 0
        Dim MatAmtInstant As Double = 0
        Dim CurrentPeriodMAtAmt As Double = 0
        Dim RiskDeductions As Double = 0
        Dim MRate As Double = 0
        Dim LoadingClaimsExp As Double = 0
        Dim CurrentAge As Integer = 0
        Dim SA As Double = Val(txtSA.Text)

        Do While i < PT
            i = i + 1
            ' The loading is 27.5% in year 1, 7.5% in years 2 and 3, and 5% after that.
            If i = 1 Then
                LoadingClaimsExp = 0.275
            Else
                If i = 2 Or i = 3 Then
                    LoadingClaimsExp = 0.075
                Else
                    LoadingClaimsExp = 0.05
                End If

            End If

            CurrentAge = EntryAge + i - 1
            MRate = 0

            ' Age goes up by one each year from the entry age. If no row matches the age, MRate
            ' stays 0 and there is no mortality charge for that year.
            Dim str = "select Mrate from mortrates805806 where age=" & CurrentAge
            Dim selcmd As OleDb.OleDbCommand
            Dim mydtreader As OleDb.OleDbDataReader

            Dim gcn As New OleDb.OleDbConnection(m.strConnXLDB)
            If gcn.State = ConnectionState.Open Then gcn.Close()

            gcn.Open()
            selcmd = New OleDb.OleDbCommand(str, gcn)
            mydtreader = selcmd.ExecuteReader
            mydtreader.Read()

            If mydtreader.HasRows = True Then
                MRate = mydtreader("Mrate")
            End If

            gcn.Close()

            ' The charge is SA times the rate per thousand, rounded, then raised by 14%. With SA
            ' 100000 and MRate 1.5 this gives 150, then 171.
            RiskDeductions = Math.Round((SA + 0) * MRate / 1000)
            RiskDeductions = RiskDeductions * (1 + 0.14)

            ' With AP 10000 in year 1, 10000 minus 2750 minus 171 gives 7079.
            CurrentPeriodMAtAmt = Math.Round((AP - AP * LoadingClaimsExp) - RiskDeductions)

            ' The factor is 1 plus the txtLArate percentage plus 0.06. An entry of 8 gives 1.14.
            Dim YearlyInterest As Double = 1 + (Val(txtLArate.Text) / 100) + 0.06
            ' Last year's fund plus this year's amount is multiplied by the factor and rounded. In
            ' year 1 with a factor of 1.14, 7079 becomes 8070.
            MatAmtInstant = Math.Round((CurrentPeriodMAtAmt + MatAmtInstant) * YearlyInterest)

            CurrentPeriodMAtAmt = MatAmtInstant

        Loop

        txtMatAmt.Text = MatAmtInstant

        If (Val(txtMatAmt.Text)) > 0 Then
            If AP > 0 Then
                ' CalIRR is expected to set the IRR field that is read right after it.
                CalIRR(Val(ComboPolTerm.Text), AP, Val(txtMatAmt.Text))

                txtIRR.Text = IRR
                CBirr.CheckState = CheckState.Checked
            End If

        End If


    End Sub

    ''' <summary>
    ''' Picks a rate column by five-year entry-age band and reads the row whose duration equals the
    ''' term. Age 33 with term 12 reads age3135 at duration 12. Every age above 50 uses the 51 to 55
    ''' column, and every age up to 25 uses age025. The Double is returned as Object.
    ''' </summary>
    Private Function getPWBRateParentLife(ByVal age, ByVal term)


        Dim pt As Integer = CInt(term)
        Dim EntryAge As Integer = CInt(age)

        Dim Str As String = ""

        If EntryAge < 26 Then
            Str = "select age025  as PWBrate from PWB_rates_178  where duration =" & pt
        ElseIf EntryAge > 25 And EntryAge < 31 Then
            Str = "select age2630 as PWBrate from PWB_rates_178  where duration =" & pt
        ElseIf EntryAge > 30 And EntryAge < 36 Then
            Str = "select age3135 as PWBrate from PWB_rates_178  where duration =" & pt
        ElseIf EntryAge > 35 And EntryAge < 41 Then
            Str = "select age3640 as PWBrate from PWB_rates_178  where duration =" & pt
        ElseIf EntryAge > 40 And EntryAge < 46 Then
            Str = "select age4145 as PWBrate from PWB_rates_178  where duration =" & pt
        ElseIf EntryAge > 45 And EntryAge < 51 Then
            Str = "select age4650 as PWBrate from PWB_rates_178 where duration =" & pt
        Else
            Str = "select age5155 as PWBrate from PWB_rates_178 where duration =" & pt
        End If

        Dim PWBrate As Object
        Dim selcmd As OleDb.OleDbCommand
        Dim mydtreader As OleDb.OleDbDataReader

        Dim gcn As New OleDb.OleDbConnection(m.strConnXLDB)
        If gcn.State = ConnectionState.Open Then gcn.Close()

        gcn.Open()
        selcmd = New OleDb.OleDbCommand(Str, gcn)
        mydtreader = selcmd.ExecuteReader
        mydtreader.Read()

        PWBrate = CDbl(mydtreader("pwbrate"))


        gcn.Close()


        Return PWBrate


    End Function

    Private Sub LBplans_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each control's visibility is flipped on its own, so the two stay in whatever relation they
    ''' started in.
    ''' </summary>
    Private Sub MakeIRRVISIble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeIRRVISIble.Click

        If CBirr.Visible = False Then
            CBirr.Visible = True
        Else
            CBirr.Visible = False
        End If

        If txtIRR.Visible = False Then
            txtIRR.Visible = True
        Else
            txtIRR.Visible = False
        End If

    End Sub

    Private Sub RadioPrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Unchecking clears the mode. Checking with no mode chosen only shows a reminder.
        If RadioPrm.Checked = False Then
            ComboMode.Text = ""
        Else
            If ComboMode.Text = "" Then
                MsgBox("Please Select Mode of Premium Payment.", MsgBoxStyle.Information, m.strCompany)
                Return
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the highlighted tree node, found by ParentIndex and SelectedNodeIndexValue, to black.
    ''' A negative index skips the reset, and any exception such as an out-of-range index is
    ''' suppressed.
    ''' </summary>
    Private Sub RestoreColour()

        Try
            If SelectedNodeIndexValue < 0 Then Exit Sub
            If ParentIndex < 0 Then Exit Sub
            TW01.Nodes(ParentIndex).Nodes(SelectedNodeIndexValue).ForeColor = Color.Black

        Catch ex As Exception


        End Try


    End Sub

    Private Sub txtBeneficiary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBeneficiary.SelectedIndexChanged

        ' The comparisons are case-sensitive, so only these three exact texts clear ComboBen.
        If txtBeneficiary.Text = "self" Then
            ComboBen.Text = ""
        ElseIf txtBeneficiary.Text = "family" Then
            ComboBen.Text = ""
        ElseIf txtBeneficiary.Text = "self & Family" Then
            ComboBen.Text = ""
        End If

    End Sub

    Private Sub txtBonusRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonusRate.LostFocus

        Dim status As Boolean = False
        If txtBonusRate.Text <> "" Then
            status = Not IsNumeric(txtBonusRate.Text)
        End If

        Do Until status = False
            status = False
            MsgBox("Bonus Rate invalid", MsgBoxStyle.Information, m.strCompany)

        Loop

    End Sub


    Private Sub txtDOB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDOB.KeyUp
        DOBEnteredBit = True
    End Sub

    ''' <summary>
    ''' Age and plan list are recomputed only if the user typed in the box. The flag is not reset
    ''' here.
    ''' </summary>
    Private Sub txtDOB_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDOB.LostFocus

        If DOBEnteredBit = True Then
            calculateage()
            BtnShowPlans_Click(sender, e)
        End If


    End Sub

    Private Sub txtEntryAge_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEntryAge.LostFocus

        Dim adjday As Integer
        If AgeEnteredBit = True Then
            ' Rebuilds the birth year as the year taken from characters 7 to 10 of txtDOC minus
            ' the typed age. It keeps the first six characters of txtDOB, so both boxes are
            ' assumed to hold a day, month and four-digit year layout.
            adjday = Val(Mid(txtDOC.Text, 7, 4)) - Val(txtEntryAge.Text)
            txtDOB.Text = Mid(txtDOB.Text, 1, 6) & adjday
            calculateage()
            ComboBox2.Text = ""
            BtnShowPlans_Click(sender, e)

        End If

    End Sub

    Private Sub txtEntryAge2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEntryAge2.LostFocus

        Dim adjday As Integer

        If AgeEnteredBit2 = True Then
            ' Same rebuild for the second life, without refreshing the plan list.
            adjday = Val(Mid(txtDOC.Text, 7, 4)) - Val(txtEntryAge2.Text)
            txtDOB2.Text = Mid(txtDOB2.Text, 1, 6) & adjday
            calculateage2()
        End If


    End Sub

    Private Sub txtDOB2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDOB2.KeyUp
        DOB2EnteredBit = True
    End Sub

    Private Sub txtDOB2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDOB2.LostFocus

        If DOB2EnteredBit = True Then
            calculateage2()
        End If

    End Sub

    Private Sub txtEntryAge_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEntryAge.KeyUp
        AgeEnteredBit = True

    End Sub

    Private Sub txtEntryAge2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEntryAge2.KeyUp
        AgeEnteredBit2 = True
    End Sub

    Private Sub txtDOC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDOC.KeyUp
        DOCenteredBit = True
    End Sub

    Private Sub txtDOC_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDOC.LostFocus

        ' A new commencement date changes both lives' ages and the joint-life age, so all three
        ' are recomputed before the plan list is rebuilt.
        If DOCenteredBit = True Then
            calculateage()
            calculateage2()
            btnCalJtLifeAg()
            BtnShowPlans_Click(sender, e)
        End If


    End Sub

    Private Sub txtLA2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLA2.LostFocus
        ' Uppercases the second life's entry whenever the box loses focus.
        txtLA2.Text = UCase(txtLA2.Text)
    End Sub
End Class
