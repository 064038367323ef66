' Builds a child-plan quotation from a parent age, a child age and amounts typed per policy term,
' and saves, lists and reloads quotations in the NewQuotations table. Leaving a date-of-birth box
' sets an age box, whose TextChanged runs FillPolTerm to lay out one DGchild row per term from 15
' to 35. Button1 then runs five passes in a fixed order: FirstRound and SecondRound price each
' filled row through PCfromMT and calDAB under a 5,000,000 budget restarted in each pass,
' ThirdRound copies the results into DVPlan with a totals row, FourthRound feeds each DVPlan row
' to the plan routine that fills DataGridView1, and LastRound folds that into the year-by-year
' DataGridView2. AllDetails reloads a saved quotation straight into DVPlan and reruns only the
' last two passes.
Imports Perfect_Agent_Plus.AllCal
Imports Perfect_Agent_Plus.Common
Public Class ChildPlan815
    Dim Lines(50) As String
    Dim dobLength As Integer
    Dim ageBoolewn As Boolean
    ''' <summary>
    ''' PlanNo drives the routine choices: PlanNo + 100 is the plan code for PCfromMT, calDAB and
    ''' FourthRound, 814 selects the 814 routines and presentation, and "CP" &amp; PlanNo is the
    ''' QPID saved and listed.
    ''' </summary>
    Protected PlanNo As Integer = 815
    ''' <summary>
    ''' Shortest policy term offered; FillPolTerm lists terms from here up to 35 and derives each
    ''' row's term and maturity year from it.
    ''' </summary>
    Protected FirstTerm As Integer = 15

    ''' <summary>
    ''' Prepares a fresh quotation: QID takes CountNextValue for NewQuotations, the table Button3
    ''' saves to and Button6 reads.
    ''' </summary>
    Private Sub ChildEdu1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        QID.Text = CountNextValue("NewQuotations")
        ' Columns 0 to 10 are coloured; column 11, the amount FirstRound reads, keeps the default
        ' colour.
        DGchild.Columns(0).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(1).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(3).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(5).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(6).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(7).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(8).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(9).DefaultCellStyle.BackColor = Color.LightSteelBlue
        DGchild.Columns(10).DefaultCellStyle.BackColor = Color.LightSteelBlue

        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        txttitle.Items.Add("")
        txttitle.Text = "Mr."

        ' TRH choices are the percentages FirstRound and SecondRound take off the later-year
        ' premium, defaulting to 0.
        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "0"
    End Sub

    Private Sub txtDOBc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOBc.Leave
        ' The age is recalculated only when the text differs from today's date written as
        ' dd/MM/yyyy.
        If txtDOBc.Text <> Now.ToString("dd'/'MM'/'yyyy") Then
            ' Clearing the flag before the call means CalAgec always takes its age-from-date
            ' branch when called from here.
            q.ageEnteredBit = False
            dobLength = 0
            Dim DD, MM, YYYY As Integer
            ' Positions assume dd/MM/yyyy: day from characters 1-2, month 4-5, year 7-10; Val
            ' stops at the first non-numeric character, so a short or malformed date gives 0 parts
            ' rather than an error.
            DD = Val(Mid(txtDOBc.Text, 1, 2))
            MM = Val(Mid(txtDOBc.Text, 4, 2))
            YYYY = Val(Mid(txtDOBc.Text, 7, 4))
            CalAgec(DD, MM, YYYY)
        End If
    End Sub

    ''' <summary>
    ''' Sets txtAgeC to the child's age on the commencement date in DOC, counted from the date parts
    ''' passed in; writing txtAgeC raises its TextChanged and so rebuilds the term grid through
    ''' FillPolTerm.
    ''' </summary>
    Sub CalAgec(ByVal DD, ByVal MM, ByVal YYYY)
        Dim isAgeEnter As Boolean = False
        Dim cbd, cbm, cby, cdd, cdm, cdy, cpbd, cpbm, cpby As Integer
        ' The age-entered branch needs the shared q.ageEnteredBit set, a numeric age and a date
        ' unlike today's in unpadded d/M/yyyy form; in that branch no age is recomputed.
        If q.ageEnteredBit = True Then
            If txtAgeC.Text <> "" Then
                If IsNumeric(txtAgeC.Text) Then
                    If txtDOBc.Text <> (Now.Day & "/" & Now.Month & "/" & Now.Year) Then
                        isAgeEnter = True
                    End If
                End If
            End If
        End If
        If isAgeEnter Then
        Else
            cbd = DD
            cbm = MM
            cby = YYYY
            cdd = 0
            cdm = 0
            cdy = 0
            cpbd = 0
            cpbm = 0
            cpby = 0
            cdd = Val(Mid(DOC.Text, 1, 2))
            cdm = Val(Mid(DOC.Text, 4, 2))
            cdy = Val(Mid(DOC.Text, 7, 4))
            ' Borrowing: a day short of the birth day takes 30 days from the month, a month short
            ' takes 12 from the year, so each difference stays non-negative.
            If cdd < cbd Then
                cdd = cdd + 30
                cdm = cdm - 1
            End If
            cpbd = (cdd - cbd)
            If cdm < cbm Then
                cdm = cdm + 12
                cdy = cdy - 1
            End If
            cpbm = (cdm - cbm)
            cpby = cdy - cby
            ' More than five months past the last birthday rounds up. E.g. born 20/08/2010, DOC
            ' 10/03/2024: day 10 becomes 40 with month 2, days 20; month 2 becomes 14 with year
            ' 2023, months 6; years 13, and 6 > 5 gives 14.
            If cpbm > 5 Then
                cpby = cpby + 1
            End If
            txtAgeC.Text = cpby.ToString
        End If

        Do
            If isAgeEnter = False Then Exit Do
            isAgeEnter = False
            Dim TA As String() = {(Mid(txtDOBc.Text, 1, 2)), "/", (Mid(txtDOBc.Text, 4, 2)), "/", Val(Mid(txtDOBc.Text, 7, 4)) - Val(txtAgeC.Text)}
            q.ageEnteredBit = False
            Exit Do
        Loop
    End Sub

    Private Sub txtDOB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOB.Leave
        ' Mirrors txtDOBc_Leave for the parent's date, filling txtAge through CalAge.
        If txtDOB.Text <> Now.ToString("dd'/'MM'/'yyyy") Then
            q.ageEnteredBit = False
            dobLength = 0
            Dim DD, MM, YYYY As Integer
            DD = Val(Mid(txtDOB.Text, 1, 2))
            MM = Val(Mid(txtDOB.Text, 4, 2))
            YYYY = Val(Mid(txtDOB.Text, 7, 4))
            CalAge(DD, MM, YYYY)
        End If
    End Sub

    ''' <summary>
    ''' Same calculation as CalAgec for the parent: the age goes into txtAge, whose TextChanged also
    ''' runs FillPolTerm.
    ''' </summary>
    Sub CalAge(ByVal DD, ByVal MM, ByVal YYYY)
        Dim isAgeEnter As Boolean = False
        Dim cbd, cbm, cby, cdd, cdm, cdy, cpbd, cpbm, cpby As Integer
        If q.ageEnteredBit = True Then
            If txtAge.Text <> "" Then
                If IsNumeric(txtAge.Text) Then
                    If txtDOB.Text <> (Now.Day & "/" & Now.Month & "/" & Now.Year) Then
                        isAgeEnter = True
                    End If
                End If
            End If
        End If
        If isAgeEnter Then
        Else
            cbd = DD
            cbm = MM
            cby = YYYY
            cdd = 0
            cdm = 0
            cdy = 0
            cpbd = 0
            cpbm = 0
            cpby = 0

            cdd = Val(Mid(DOC.Text, 1, 2))
            cdm = Val(Mid(DOC.Text, 4, 2))
            cdy = Val(Mid(DOC.Text, 7, 4))
            If cdd < cbd Then
                cdd = cdd + 30
                cdm = cdm - 1
            End If
            cpbd = (cdd - cbd)
            If cdm < cbm Then
                cdm = cdm + 12
                cdy = cdy - 1
            End If
            cpbm = (cdm - cbm)
            cpby = cdy - cby
            If cpbm > 5 Then
                cpby = cpby + 1
            End If
            txtAge.Text = cpby.ToString
        End If
        Do
            If isAgeEnter = False Then Exit Do
            isAgeEnter = False
            Dim TA As String() = {(Mid(txtDOB.Text, 1, 2)), "/", (Mid(txtDOB.Text, 4, 2)), "/", Val(Mid(txtDOB.Text, 7, 4)) - Val(txtAge.Text)}
            q.ageEnteredBit = False
            Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' Both age boxes rebuild the grid on each change, since the term rows depend on the child age
    ''' and the bounds check reads both ages.
    ''' </summary>
    Private Sub txtAge_TextChanged(sender As Object, e As EventArgs) Handles txtAge.TextChanged
        FillPolTerm(14)
    End Sub

    Private Sub txtAgeC_TextChanged(sender As Object, e As EventArgs) Handles txtAgeC.TextChanged
        FillPolTerm(14)
    End Sub


    ''' <summary>
    ''' Rebuilds the term grid from scratch; all four result grids are cleared first, so any earlier
    ''' calculation is dropped whenever either age changes, even when the ages then fail the bounds
    ''' check.
    ''' </summary>
    Private Sub FillPolTerm(ByVal plancode)
        DGchild.Rows.Clear()
        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        ' Ages must be 0-17 for the child and 18-55 for the parent; Val of an empty box is 0,
        ' which passes the child check, so the empty-text test below is what stops a blank child
        ' age.
        If Not (Val(txtAgeC.Text) >= 0 And Val(txtAgeC.Text) <= 17) Then
            Exit Sub
        End If
        If Not (Val(txtAge.Text) >= 18 And Val(txtAge.Text) <= 55) Then
            Exit Sub
        End If
        If txtAge.Text = "" Or txtAgeC.Text = "" Then
            Exit Sub
        End If

        Dim policyTerm As Integer
        Dim maxPolicyTerm As Integer
        Dim PolMaturityAge As Integer
        ComboPolTerm.Items.Clear()
        policyTerm = FirstTerm
        ' Terms run from FirstTerm to 35 inclusive, with a maturity-age limit of 75.
        maxPolicyTerm = 35
        PolMaturityAge = 75
        Do
            ' With child age capped at 17, term plus age never exceeds 52, so all terms from
            ' FirstTerm to 35 are always listed.
            If policyTerm + Val(txtAgeC.Text) <= PolMaturityAge Then
                ComboPolTerm.Items.Add(policyTerm)
                policyTerm = policyTerm + 1
            Else
                policyTerm = policyTerm + 1
            End If

            ' Exits once 35 has been considered, so 21 terms (15 to 35) are listed.
            If policyTerm >= maxPolicyTerm + 1 Then
                Exit Do
            End If
        Loop

        ' Cells 0, 1 and 5 get the maturity year, the child's age at maturity and the term. E.g.
        ' DOC year 2024, child age 5: row 0 is 2039, 20, 15; the last row is 2059, 40, 35.
        For i As Integer = 0 To ComboPolTerm.Items.Count - 1
            ' Row i stands for term FirstTerm + i. The year adds i + FirstTerm and cell 5 holds
            ' FirstTerm + i, which matches the combo item only because none are skipped.
            DGchild.Rows.Add((Val(Mid(DOC.Text, 7, 4)) + i + FirstTerm), (Val(ComboPolTerm.Items.Item(i).ToString) + Val(txtAgeC.Text)), "", "", "", (FirstTerm + i), "", "", "", "", "", "", "", "", "")
        Next
    End Sub


    ''' <summary>
    ''' Only backspace (code 8) and the digits 0-9 (codes 48-57) reach the box; any other key is
    ''' marked handled and dropped.
    ''' </summary>
    Private Sub txtAgeC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAgeC.KeyPress
        ageBoolewn = True
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter for the parent age.
    ''' </summary>
    Private Sub txtAge_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAge.KeyPress
        ageBoolewn = True
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid-cell key filter is hooked after InitializeComponent, since DGchild must exist
    ''' before its event can be attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MyDataGridViewInitializationMethod()
    End Sub

    Private Sub MyDataGridViewInitializationMethod()
        AddHandler DGchild.EditingControlShowing, AddressOf dataGridView1_EditingControlShowing
    End Sub

    ' Sub routine that's called when a cell of the DataGridView shows its editing control.
    Private Sub dataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
        ' Add the event handler.
        RemoveHandler e.Control.KeyPress, AddressOf Control_KeyPress
        ' The grid reuses its editing control across cells, so removing the handler before adding
        ' keeps exactly one subscription however many cells are edited.
        AddHandler e.Control.KeyPress, AddressOf Control_KeyPress
    End Sub

    ' Sub routine that's called when a user types something while the cell is in edit mode.
    Private Sub Control_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Allow only digits and backspace.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                ' Flag the event as being handled, so that DataGridView does not process the event.
                e.Handled = True
            End If
        End If
    End Sub

    '****************************************************************************************************
    '************************************** DataGridView Edit Age ***************************************
    '****************************************************************************************************

    '###################################################################################################################################
    '#################################################### 8 15 Calculation ##################################################
    '###################################################################################################################################
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Rows exist only after FillPolTerm accepted both ages, so an empty grid means no valid
        ' ages were entered.
        If DGchild.Rows.Count < 1 Then
            MsgBox("Please Enter Age ...", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        ' Order matters: SecondRound reads the amounts FirstRound leaves in cell 10, ThirdRound
        ' reads cells 2, 3 and 12-18 written by SecondRound, FourthRound reads DVPlan and
        ' LastRound reads DataGridView1.
        FirstRound()
        SecondRound()
        ThirdRound()
        FourthRound()
        LastRound()
    End Sub


    ''' <summary>
    ''' First pricing pass: each row with an amount in cell 11 is priced for its term, storing
    ''' Arr(6) in cell 2, capped cover in cell 3, first-year premium in cell 4, Arr(7) in cell 6 and
    ''' the later-year net premium in cell 7, then cell 10 is derived for SecondRound to price
    ''' again.
    ''' </summary>
    Private Sub FirstRound()
        Dim PP, AA, IC As Integer
        Dim PC As Integer
        Dim IAE As Integer
        Dim EP As String
        Dim CA As Integer
        Dim PPT, RA As Integer
        Dim TRP, TAR As Double
        Dim TRH As Double
        TRH = ComboTRH.Text
        ' PP is a 5,000,000 budget consumed down the rows in grid order, each row taking its
        ' Arr(6).
        PP = 5000000
        AA = 0
        IC = 0
        Dim TE As Integer = 0
        For i As Integer = 0 To DGchild.Rows.Count - 1
            If Not (DGchild.Rows(i).Cells(11).Value = "" Or DGchild.Rows(i).Cells(11).Value = "0") Then
                PC = Val(DGchild.Rows(i).Cells(5).Value)
                CA = Val(txtAge.Text)
                PPT = PC
                RA = Val(DGchild.Rows(i).Cells(11).Value)
                IAE = 0
                EP = "No"
                Dim Arr = PCfromMT(PlanNo + 100, CA, PC, PPT, RA, IAE, EP, 0, "No", 0, "No")
                AA = Val(Arr(6))
                PP = PP - AA
                ' Cover is capped by what is left. E.g. rows of 3,000,000, 3,000,000 and
                ' 1,000,000: PP goes 2,000,000 (IC 3,000,000), then -1,000,000 (IC 2,000,000),
                ' then -2,000,000 with PP + AA still negative (IC 0).
                If PP < 0 Then
                    If PP + AA < 0 Then
                        IC = 0
                    Else
                        IC = PP + AA
                    End If
                Else
                    IC = AA
                End If
                Dim PL As Double()
                PL = calDAB(PlanNo + 100, CA, PC, PPT, IC)

                DGchild.Rows(i).Cells(2).Value = Arr(6)
                DGchild.Rows(i).Cells(3).Value = IC
                DGchild.Rows(i).Cells(4).Value = Math.Round((Arr(0) + PL(0)) * FirstYear_Tax)
                DGchild.Rows(i).Cells(6).Value = Arr(7)
                ' TRP is TRH percent of the later-year premium and TAR what remains; e.g. a scaled
                ' premium of 10,000 with TRH 20.6 gives TRP 2,060 and TAR 7,940.
                TRP = Math.Round((Arr(0) + PL(0)) * RestYear_Tax * TRH / 100)
                TAR = Math.Round((Arr(0) + PL(0)) * RestYear_Tax - TRP)
                DGchild.Rows(i).Cells(7).Value = TAR
                TE = TE + TAR
            Else
                DGchild.Rows(i).Cells(2).Value = 0
                DGchild.Rows(i).Cells(3).Value = 0
                DGchild.Rows(i).Cells(4).Value = 0
                DGchild.Rows(i).Cells(6).Value = 0
                DGchild.Rows(i).Cells(7).Value = 0
                DGchild.Rows(i).Cells(8).Value = 0
                DGchild.Rows(i).Cells(9).Value = 0
                DGchild.Rows(i).Cells(11).Value = "0"
            End If
        Next

        ' TE starts as the sum of all cell 7 values; subtracting each row's own value first leaves
        ' in cell 8 the sum for the rows below it. E.g. cell 7 of 100, 200, 300 gives cell 8 of
        ' 500, 300, 0.
        For i As Integer = 0 To DGchild.Rows.Count - 1
            TE = TE - DGchild.Rows(i).Cells(7).Value
            DGchild.Rows(i).Cells(8).Value = TE
            DGchild.Rows(i).Cells(9).Value = DGchild.Rows(i).Cells(6).Value - TE
            ' When the typed amount exceeds cell 6 minus that later-row sum, cell 10 raises it by
            ' the later-row sum plus 5,000; otherwise cell 10 keeps the typed amount.
            If DGchild.Rows(i).Cells(11).Value > DGchild.Rows(i).Cells(9).Value Then
                DGchild.Rows(i).Cells(10).Value = DGchild.Rows(i).Cells(11).Value + TE + 5000
            Else
                DGchild.Rows(i).Cells(10).Value = DGchild.Rows(i).Cells(11).Value
            End If
            ' Skipped rows end with cells 8 and 9 at zero and cell 10 blank.
            If DGchild.Rows(i).Cells(2).Value = "0" Then
                DGchild.Rows(i).Cells(8).Value = 0
                DGchild.Rows(i).Cells(9).Value = 0
                DGchild.Rows(i).Cells(10).Value = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Repeats FirstRound's pricing with cell 10 as the amount and a fresh 5,000,000 budget, also
    ''' keeping the premium breakdown in cells 12-18 for ThirdRound; cell 10 stays as FirstRound set
    ''' it.
    ''' </summary>
    Private Sub SecondRound()
        Dim PP, AA, IC As Integer
        Dim PC As Integer
        Dim IAE As Integer
        Dim EP As String
        Dim CA As Integer
        Dim PPT, RA As Integer
        Dim TRP, TAR As Double
        Dim TRH As Double
        TRH = ComboTRH.Text
        PP = 5000000
        AA = 0
        IC = 0
        Dim TE As Integer = 0
        For i As Integer = 0 To DGchild.Rows.Count - 1
            If Not (DGchild.Rows(i).Cells(11).Value = "" Or DGchild.Rows(i).Cells(11).Value = "0") Then
                PC = Val(DGchild.Rows(i).Cells(5).Value)
                CA = Val(txtAge.Text)
                PPT = PC
                RA = Val(DGchild.Rows(i).Cells(10).Value)
                IAE = 0
                EP = "No"
                Dim Arr = PCfromMT(PlanNo + 100, CA, PC, PPT, RA, IAE, EP, 0, "No", 0, "No")
                AA = Val(Arr(6))
                PP = PP - AA
                If PP < 0 Then
                    If PP + AA < 0 Then
                        IC = 0
                    Else
                        IC = PP + AA
                    End If
                Else
                    IC = AA
                End If
                Dim PL As Double()
                PL = calDAB(PlanNo + 100, CA, PC, PPT, IC)

                DGchild.Rows(i).Cells(2).Value = Arr(6)
                DGchild.Rows(i).Cells(3).Value = IC
                ' Cell 12 is the rounded Arr(0); cells 13-16 add PL to Arr(0), Arr(1), Arr(2) and
                ' Arr(4) and scale by FirstYear_Tax; cells 17 and 18 take Arr(9) and Arr(8)
                ' unchanged.
                DGchild.Rows(i).Cells(12).Value = Math.Round(Arr(0))
                DGchild.Rows(i).Cells(13).Value = Math.Round((Arr(0) + PL(0)) * FirstYear_Tax)
                DGchild.Rows(i).Cells(14).Value = Math.Round((Arr(1) + PL(1)) * FirstYear_Tax)
                DGchild.Rows(i).Cells(15).Value = Math.Round((Arr(2) + PL(2)) * FirstYear_Tax)
                DGchild.Rows(i).Cells(16).Value = Math.Round((Arr(4) + PL(4)) * FirstYear_Tax)
                DGchild.Rows(i).Cells(17).Value = Arr(9)
                DGchild.Rows(i).Cells(18).Value = Arr(8)
                DGchild.Rows(i).Cells(4).Value = Math.Round((Arr(0) + PL(0)) * FirstYear_Tax)
                DGchild.Rows(i).Cells(6).Value = Arr(7)
                TRP = Math.Round((Arr(0) + PL(0)) * RestYear_Tax * TRH / 100)
                TAR = Math.Round((Arr(0) + PL(0)) * RestYear_Tax - TRP)
                DGchild.Rows(i).Cells(7).Value = TAR
                TE = TE + TAR
            Else
                DGchild.Rows(i).Cells(2).Value = 0
                DGchild.Rows(i).Cells(3).Value = 0
                DGchild.Rows(i).Cells(4).Value = 0
                DGchild.Rows(i).Cells(6).Value = 0
                DGchild.Rows(i).Cells(7).Value = 0
                DGchild.Rows(i).Cells(8).Value = 0
                DGchild.Rows(i).Cells(9).Value = 0
            End If
        Next

        ' Same later-row sums as in FirstRound, recomputed from the new cell 7 values.
        For i As Integer = 0 To DGchild.Rows.Count - 1
            TE = TE - DGchild.Rows(i).Cells(7).Value
            DGchild.Rows(i).Cells(8).Value = TE
            DGchild.Rows(i).Cells(9).Value = DGchild.Rows(i).Cells(6).Value - TE
            If DGchild.Rows(i).Cells(2).Value = "0" Then
                DGchild.Rows(i).Cells(8).Value = 0
                DGchild.Rows(i).Cells(9).Value = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns each priced row into one DVPlan row of 28 columns in the layout Button3 saves and
    ''' AllDetails reloads, then appends a totals row.
    ''' </summary>
    Private Sub ThirdRound()
        DVPlan.Rows.Clear()
        Dim PN As String = PlanNo
        Dim Age, ClientAge, DOC, SO, SA, DAB, Mode, Bonus, YlyBPrem, AccSA, DABYes, TotYlyPrem, Yly, Hly, Qly, ECS As String
        Dim Tax As Double
        Dim InCaM As String = ""
        Age = txtAge.Text
        ClientAge = ""
        DOC = Me.DOC.Text
        SO = "1"
        SA = ""
        YlyBPrem = ""
        AccSA = ""
        DABYes = "Yes"
        Tax = ComboTRH.Text
        Mode = "Yearly"
        Bonus = "0"
        DAB = "No"
        TotYlyPrem = ""
        Yly = ""
        Hly = ""
        Qly = ""
        ECS = ""
        Dim TAR As Integer = 0
        Dim THar As Integer = 0
        Dim TMSB As Integer = 0
        Dim TMri As Integer = 0
        Dim TYly As Integer = 0
        Dim THly As Integer = 0
        Dim TQly As Integer = 0
        For j As Integer = 0 To DGchild.Rows.Count - 1
            If Not (DGchild.Rows(j).Cells(11).Value = "" Or DGchild.Rows(j).Cells(11).Value = "0") Then
                ' Columns 2 and 3 both carry the term from cell 5.
                InCaM = DGchild.Rows(j).Cells(5).Value
                ClientAge = DGchild.Rows(j).Cells(5).Value
                SA = DGchild.Rows(j).Cells(2).Value
                YlyBPrem = DGchild.Rows(j).Cells(12).Value
                AccSA = DGchild.Rows(j).Cells(3).Value
                TotYlyPrem = DGchild.Rows(j).Cells(13).Value
                Yly = DGchild.Rows(j).Cells(14).Value
                Hly = DGchild.Rows(j).Cells(15).Value
                Qly = DGchild.Rows(j).Cells(16).Value
                ' ECS is the total yearly premium divided by 365 and rounded, e.g. 36,500 gives
                ' 100.
                ECS = Math.Round(Val(DGchild.Rows(j).Cells(13).Value) / 365)
                ' The running totals' names differ from what they add: TAR adds SA, THar AccSA,
                ' TMSB the total yearly premium, TMri Yly, TYly Hly, THly Qly and TQly ECS,
                ' matching where they sit in the totals row.
                TAR = TAR + SA
                THar = THar + AccSA
                TMSB = TMSB + TotYlyPrem
                TMri = TMri + Yly
                TYly = TYly + Hly
                THly = THly + Qly
                TQly = TQly + ECS
                DVPlan.Rows.Add(PN, Age, InCaM, ClientAge, DOC, SO, SA, YlyBPrem, AccSA, DABYes, Tax, Mode, Bonus, DAB, TotYlyPrem, Yly, Hly, Qly, 0, ECS, DGchild.Rows(j).Cells(17).Value, DGchild.Rows(j).Cells(18).Value, txttitle.Text, txtName.Text, txtAgeC.Text, "0", "0", "0")
            End If
        Next
        ' Totals land in columns 6, 8, 14-17 and 19, the same columns AllDetails fills in its
        ' totals row.
        DVPlan.Rows.Add("Total", "", "", "", "", "", TAR, "", THar, "", "", "", "", "", TMSB, TMri, TYly, THly, 0, TQly, "", "", "", "", "", "", "", "")
        ' Count - 2 leaves the last row, the totals row just added, uncoloured.
        For i As Integer = 0 To DVPlan.Rows.Count - 2
            DVPlan.Rows(i).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Next
    End Sub

    ''' <summary>
    ''' Runs the plan routine once per DVPlan row, skipping the last (totals) row, handing it
    ''' DataGridView1; it reads only DVPlan, so it works both after Button1 and after AllDetails.
    ''' </summary>
    Private Sub FourthRound()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        Dim PN As String = PlanNo + 100
        Dim ClientAge, spolicyTerm, DOC As String
        Dim LetterTaxRate As Double
        spolicyTerm = ""
        ClientAge = txtAge.Text
        DOC = Me.DOC.Text
        Dim SA As String = ""
        Dim Yly As String = ""
        Dim Hly As String = ""
        Dim Qly As String = ""
        LetterTaxRate = ComboTRH.Text

        For i As Integer = 0 To DVPlan.Rows.Count - 2
            ' Values go by position: column 2 (the term) into SA, column 3 (the term) into
            ' spolicyTerm, and columns 6, 7 and 8 (SA, yearly basic premium, AccSA) into Yly, Hly
            ' and Qly.
            SA = DVPlan.Rows(i).Cells(2).Value
            spolicyTerm = DVPlan.Rows(i).Cells(3).Value
            Yly = DVPlan.Rows(i).Cells(6).Value
            Hly = DVPlan.Rows(i).Cells(7).Value
            Qly = DVPlan.Rows(i).Cells(8).Value

            ' PlanNo 814 picks GSF_ENDOW814, any other value GSF_ENDOW815; ClientAge here is the
            ' parent age and PN the code PlanNo + 100.
            If PlanNo = 814 Then
                GSF_ENDOW814(PN, ClientAge, SA, spolicyTerm, Me.DOC.Text, 1, Yly, Hly, Qly, "Yes", LetterTaxRate, 40, "No", "Y", "No", "No", DataGridView1)
            Else
                GSF_ENDOW815(PN, ClientAge, SA, spolicyTerm, Me.DOC.Text, 1, Yly, Hly, Qly, "Yes", LetterTaxRate, 40, "No", "Y", "No", "No", DataGridView1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the year-by-year summary in DataGridView2: one row per value of DataGridView1's
    ''' column 1 from its smallest to its largest, each summing the matching DataGridView1 rows,
    ''' then a totals row.
    ''' </summary>
    Private Sub LastRound()
        Dim DN As String = DOC.Text
        Dim j As Integer
        Dim TYly As Double = 0
        Dim FYly As Double = 100
        ' TYly starts at 0 and FYly at 100, so an empty DataGridView1 gives the range 100 to 0 and
        ' no rows, and a smallest value above 100 still starts the range at 100.
        For Each ro As DataGridViewRow In DataGridView1.Rows
            If ro.Cells(1).Value > TYly Then
                TYly = ro.Cells(1).Value
            End If
            If ro.Cells(1).Value < FYly Then
                FYly = ro.Cells(1).Value
            End If
        Next
        j = 0
        Dim dateYear As Integer = 0
        Dim PolAge As Integer = 0
        ' Calendar year and child age both advance by one per row from DOC's year and txtAgeC.
        ' E.g. values 1-3, DOC year 2024, child age 5 give (2024, 1, 5), (2025, 2, 6), (2026, 3,
        ' 7).
        For i As Double = FYly To TYly
            dateYear = Val(Mid(DN, 7, 4)) + j
            PolAge = Val(txtAgeC.Text) + j
            DataGridView2.Rows.Add(dateYear, i, PolAge, "", "", "", "", "", "", "", "")
            j = j + 1
        Next

        ' Matching is on column 1; DataGridView1 columns 2-9 add into DataGridView2 columns 3-10,
        ' so policies sharing a column-1 value sum into one row, and column 11 is reset to 0 on
        ' any row with a match.
        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            For rows As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView2.Item(1, i).Value = DataGridView1.Item(1, rows).Value Then
                    DataGridView2.Item(3, i).Value = Val(DataGridView2.Item(3, i).Value) + Val(DataGridView1.Item(2, rows).Value)
                    DataGridView2.Item(4, i).Value = Val(DataGridView2.Item(4, i).Value) + Val(DataGridView1.Item(3, rows).Value)
                    DataGridView2.Item(5, i).Value = Val(DataGridView2.Item(5, i).Value) + Val(DataGridView1.Item(4, rows).Value)
                    DataGridView2.Item(6, i).Value = Val(DataGridView2.Item(6, i).Value) + Val(DataGridView1.Item(5, rows).Value)
                    DataGridView2.Item(7, i).Value = Val(DataGridView2.Item(7, i).Value) + Val(DataGridView1.Item(6, rows).Value)
                    DataGridView2.Item(8, i).Value = Val(DataGridView2.Item(8, i).Value) + Val(DataGridView1.Item(7, rows).Value)
                    DataGridView2.Item(9, i).Value = Val(DataGridView2.Item(9, i).Value) + Val(DataGridView1.Item(8, rows).Value)
                    DataGridView2.Item(10, i).Value = Val(DataGridView2.Item(10, i).Value) + Val(DataGridView1.Item(9, rows).Value)
                    DataGridView2.Item(11, i).Value = 0
                End If
            Next
        Next

        Dim AT, AI, AG, APB, aRR, i9 As Integer
        AT = 0
        AI = 0
        AG = 0
        APB = 0
        aRR = 0
        ' Column 11 becomes column 10 minus column 7 only where that is zero or more, and only
        ' those values add into aRR; a negative difference leaves column 11 as it was.
        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            AT = AT + DataGridView2.Item(5, i).Value
            AI = AI + DataGridView2.Item(6, i).Value
            AG = AG + DataGridView2.Item(7, i).Value
            APB = APB + DataGridView2.Item(10, i).Value
            i9 = Val(DataGridView2.Item(10, i).Value) - Val(DataGridView2.Item(7, i).Value)
            If i9 >= 0 Then
                DataGridView2.Item(11, i).Value = i9
                aRR = aRR + DataGridView2.Item(11, i).Value
            End If
        Next
        ' The totals row puts the sums of columns 5, 6, 7, 10 and 11 under those same columns.
        DataGridView2.Rows.Add("Total", "", "", "", "", AT, AI, AG, "", "", APB, aRR)
    End Sub

    ''' <summary>
    ''' The presentation needs a finished DataGridView2 and a client name; PlanNo 814 opens the 814
    ''' form, any other value the 815 form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If DataGridView2.Rows.Count < 1 Then
            MsgBox("Please Calculate First...", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        If txtName.Text = "" Then
            MsgBox("Please Enter Name.....", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        If PlanNo = 814 Then
            GeneratePresentationCF814.Show()
        Else
            GeneratePresentationCF815.Show()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DVPlan.Rows.Count < 1 Then
            MsgBox("Please Calculate First ..", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        ' Saving is refused once CheckQuotations reports 1 for the current QID; Button8 draws a
        ' new QID for a separate save.
        If CheckQuotations(QID.Text) = 1 Then
            MsgBox("Quotation Already saved..", MsgBoxStyle.Critical, q.strCompany)
        Else
            Dim iq As String()
            Dim dobT, ageT, anhtT As String
            ' Count - 2 leaves the totals row unsaved.
            For i As Integer = 0 To DVPlan.Rows.Count - 2 Step 1
                iq = Nothing
                dobT = txtDOB.Text
                ageT = txtDOBc.Text
                anhtT = ""
                ' Each plan row becomes one record under the same QID, and "CP" with the plan
                ' ("CP815", "CP814") is the QPID that Button6 lists by. dobT holds the parent DOB
                ' and ageT the child DOB, which AllDetails reads back into txtDOB and txtDOBc from
                ' CDOB and DDOB.
                iq = {QID.Text, "CP" & PlanNo, DVPlan.Item(0, i).Value, DVPlan.Item(1, i).Value, DVPlan.Item(2, i).Value, DVPlan.Item(3, i).Value, DVPlan.Item(4, i).Value, DVPlan.Item(5, i).Value, DVPlan.Item(6, i).Value,
                        DVPlan.Item(7, i).Value, DVPlan.Item(8, i).Value, DVPlan.Item(9, i).Value, DVPlan.Item(10, i).Value, DVPlan.Item(11, i).Value, DVPlan.Item(12, i).Value, DVPlan.Item(13, i).Value, DVPlan.Item(14, i).Value,
                        DVPlan.Item(15, i).Value, DVPlan.Item(16, i).Value, DVPlan.Item(17, i).Value, DVPlan.Item(18, i).Value, DVPlan.Item(19, i).Value, DVPlan.Item(20, i).Value, DVPlan.Item(21, i).Value, DVPlan.Item(22, i).Value,
                        DVPlan.Item(23, i).Value, DVPlan.Item(24, i).Value, DVPlan.Item(25, i).Value, DVPlan.Item(26, i).Value, DVPlan.Item(27, i).Value, dobT, ageT, anhtT, "CP" & PlanNo, "", ""}
                InsertQuotation(iq)
            Next
            MsgBox("Quotation Saved successfully..", MsgBoxStyle.Information, q.strCompany)
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Panel2.Visible = False
    End Sub

    ''' <summary>
    ''' Lists earlier quotations of this plan in OldQT inside Panel2; DISTINCT collapses the
    ''' one-row-per-term records of a quotation to one line per code, name and parent age.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        OldQT.Rows.Clear()
        Panel2.Visible = True
        Dim i As Integer = 0
        Dim qry1 As String = "select DISTINCT QTCode,CName,CAge from NewQuotations where QPID=?"
        Dim dr1 As OleDb.OleDbDataReader
        Dim cmd1 As OleDb.OleDbCommand
        Dim conn1 As OleDb.OleDbConnection
        conn1 = New OleDb.OleDbConnection(u.strConnAgent)
        If conn1.State = ConnectionState.Closed Then
            conn1.Open()
        End If
        cmd1 = New OleDb.OleDbCommand(qry1, conn1)
        ' OleDb matches ? placeholders by position, so the "@QPID" name only labels the single
        ' value.
        cmd1.Parameters.AddWithValue("@QPID", "CP" & PlanNo)
        dr1 = cmd1.ExecuteReader
        While dr1.Read()
            ' i follows the index of the row just added, since OldQT was cleared above.
            OldQT.Rows.Add()
            OldQT.Rows(i).Cells(0).Value = dr1.Item("QTCode")
            OldQT.Rows(i).Cells(1).Value = dr1.Item("CName")
            OldQT.Rows(i).Cells(2).Value = dr1.Item("CAge")
            i = i + 1
        End While
        cmd1.Dispose()
        cmd1 = Nothing
        conn1.Close()
        conn1.Dispose()
        conn1 = Nothing
    End Sub

    Private Sub OldQT_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles OldQT.CellContentClick

    End Sub

    ''' <summary>
    ''' A header click gives RowIndex -1 and is ignored; otherwise the code in column 0 is loaded.
    ''' </summary>
    Private Sub OldQT_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles OldQT.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Panel2.Visible = False
        Dim RID As Integer = e.RowIndex
        Dim QTCode As String = OldQT.Item(0, RID).Value
        AllDetails(QTCode)
    End Sub

    ''' <summary>
    ''' Reloads a saved quotation: header fields come from the first record, each record becomes a
    ''' DVPlan row in ThirdRound's column layout, and FourthRound and LastRound then rebuild the
    ''' illustration without repricing.
    ''' </summary>
    Private Sub AllDetails(ByVal CID As String)
        DVPlan.Rows.Clear()
        Dim i As Integer = 0
        Dim sa1, acsa, Yly1, Hly1, Qly1, ECS1, Dly1 As Integer
        sa1 = 0
        acsa = 0
        Yly1 = 0
        Hly1 = 0
        Qly1 = 0
        ECS1 = 0
        Dly1 = 0
        Dim qry As String = "select * from NewQuotations where QTCode=?"
        Dim dr As OleDb.OleDbDataReader
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(u.strConnAgent)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        cmd = New OleDb.OleDbCommand(qry, conn)
        cmd.Parameters.AddWithValue("@QTCode", CID)
        dr = cmd.ExecuteReader
        While dr.Read()
            ' Header fields are set before the first DVPlan row is added: writing txtAge and
            ' txtAgeC raises TextChanged, whose FillPolTerm clears DVPlan, so setting them later
            ' would wipe rows already loaded.
            If i < 1 Then
                QID.Text = dr.Item("QTCode")
                txttitle.Text = dr.Item("CTitle")
                txtName.Text = dr.Item("CName")
                DOC.Text = dr.Item("DOC")
                txtDOB.Text = dr.Item("CDOB")
                txtDOBc.Text = dr.Item("DDOB")
                txtAge.Text = dr.Item("CAge")
                txtAgeC.Text = dr.Item("DAge")
                ' FourthRound reads ComboTRH as its tax rate, so it must hold the saved value
                ' before the rebuild.
                ComboTRH.Text = dr.Item("Tax")
            End If
            ' Item(column, i) addresses the row just added, which holds because DVPlan starts
            ' empty and gains exactly one row per record.
            DVPlan.Rows.Add()
            DVPlan.Item(0, i).Value = dr.Item("Plan")
            DVPlan.Item(1, i).Value = dr.Item("CAge")
            DVPlan.Item(2, i).Value = dr.Item("Term")
            DVPlan.Item(3, i).Value = dr.Item("PPT")
            DVPlan.Item(4, i).Value = dr.Item("DOC")
            DVPlan.Item(5, i).Value = dr.Item("SO")
            DVPlan.Item(6, i).Value = dr.Item("SA")
            DVPlan.Item(7, i).Value = dr.Item("YlyBPrem")
            DVPlan.Item(8, i).Value = dr.Item("AccSA")
            DVPlan.Item(9, i).Value = dr.Item("DABYes")
            DVPlan.Item(10, i).Value = dr.Item("Tax")
            DVPlan.Item(11, i).Value = dr.Item("Mode")
            DVPlan.Item(12, i).Value = dr.Item("Bonus")
            DVPlan.Item(13, i).Value = dr.Item("BonusYes")
            DVPlan.Item(14, i).Value = dr.Item("Yly")
            DVPlan.Item(15, i).Value = dr.Item("Hly")
            DVPlan.Item(16, i).Value = dr.Item("Qly")
            DVPlan.Item(17, i).Value = dr.Item("ECS")
            DVPlan.Item(18, i).Value = dr.Item("Sgl")
            DVPlan.Item(19, i).Value = dr.Item("Dly")
            DVPlan.Item(20, i).Value = dr.Item("RBonus")
            DVPlan.Item(21, i).Value = dr.Item("RFAB")
            DVPlan.Item(22, i).Value = dr.Item("CTitle")
            DVPlan.Item(23, i).Value = dr.Item("CName")
            DVPlan.Item(24, i).Value = dr.Item("DAge")
            DVPlan.Item(25, i).Value = dr.Item("PenNo")
            DVPlan.Item(26, i).Value = dr.Item("PenMaturty")
            DVPlan.Item(27, i).Value = dr.Item("PenMode")
            sa1 = sa1 + Val(dr.Item("SA"))
            acsa = acsa + Val(dr.Item("AccSA"))
            Yly1 = Yly1 + Val(dr.Item("Yly"))
            Hly1 = Hly1 + Val(dr.Item("Hly"))
            Qly1 = Qly1 + Val(dr.Item("Qly"))
            ECS1 = ECS1 + Val(dr.Item("ECS"))
            Dly1 = Dly1 + Val(dr.Item("Dly"))
            i = i + 1
        End While
        cmd.Dispose()
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing

        ' Totals occupy the same columns as ThirdRound's totals row, and FourthRound skips this
        ' row as the last one.
        DVPlan.Rows.Add("Total", "", "", "", "", "", sa1, "", acsa, "", "", "", "", "", Yly1, Hly1, Qly1, ECS1, 0, Dly1, "", "", "", "", "", "", "", "")

        For j As Integer = 0 To DVPlan.Rows.Count - 2
            DVPlan.Rows(j).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Next

        FourthRound()
        LastRound()
    End Sub

    ''' <summary>
    ''' Switches the name box to upper-case entry once a key is released; the setting stays for
    ''' later typing.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Draws a new QID so the current figures can be saved again as a separate quotation, since
    ''' Button3 refuses a QID already stored.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        QID.Text = CountNextValue("NewQuotations")
    End Sub
End Class
