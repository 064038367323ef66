' Loads one policy row from NewPolicyMaster by the number typed in ComboPolicy, fills the form's
' boxes from it and passes the policy to a calculation routine chosen by plan code and, for some
' plans, payment mode. Only the first matching row is used. A raw status of "1" stops the click
' before anything is shown, and so does a term that ended before the current month (checked for
' modes S, Y, H, Q and M); other statuses are mapped by CalcStatusCode into the shared StatusCode
' field. Dates are taken from fixed character positions 1–2, 4–5 and 7–10 of the stored DOC, DOB
' and FUP text. Plan 113 with a stored DOB takes a second pass through the Do loop so EntryAge113
' is set before its routine runs; every other policy finishes in one pass. Form fields such as
' xModalprm, the LA179 and LA165 values and the 805 and 113 date parts carry data into the
' routines alongside their arguments.
Imports System.Data.OleDb

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub btnCalculateSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculateSelect.Click
        ' gotandmodeidentified is both the loop condition and the second-pass marker: it becomes
        ' True only after the plan 113 entry-age step at the bottom, and each "= False AndAlso"
        ' test below then lets that pass straight through to the date handling, reusing the locals
        ' filled on the first pass.
        Dim gotandmodeidentified As Boolean = False
        ' DOBblanked is set only for plan 113, True when its DOB column holds a value; the bottom
        ' of the loop then computes EntryAge113 and repeats instead of exiting.
        Dim DOBblanked As Boolean = False
        ' DOCblanked is set from the DOB column being null, and DOBblankedinDB from any DOB part
        ' being zero, both only for plans 805, 806, 808 and 809; either one means no routine runs.
        Dim DOCblanked As Boolean = False
        Dim PlanCodeidentified As Boolean = False
        Dim DOBblankedinDB As Boolean = False
        Dim todayMM_YYYY As Boolean = False
        Dim policyretrieved As Boolean = False
        ' The LA179 and LA165 fields are reset on every click, ahead of the dispatch below.
        LA179_12 = 275
        LA179_16 = 325
        LA179_20 = 425
        LA165 = 8

        D1.RowCount = 1
        RN = -1
        Dim xPlan As String = ""
        Dim Term As Integer = 0
        Dim PPT As Integer = 0
        Dim txtSumAssured As Double = 0
        Dim txtMode As String = ""
        Dim xDOC As String = ""
        Dim xFUP As String = ""
        Dim xDOB As String
        ' xToday starts as the typed policy number, is replaced by the PolicyNumber stored in the
        ' row, and is the first argument of each calculation routine.
        Dim xToday As String = ComboPolicy.Text
        xDOB = ""
        Dim retrieveinfo As String
        Dim RetrievePolInfo As OleDbCommand
        Dim Conn As OleDbConnection = New OleDbConnection(u.strConnAgent)
        If Conn.State = ConnectionState.Closed Then Conn.Open() ' Open a connection if it is not open
        retrieveinfo = "select * from NewPolicyMaster where PolicyNumber=?"
        RetrievePolInfo = New OleDbCommand(retrieveinfo, Conn)
        ' OleDb binds parameters by position, so the "?" in the query takes this value; the name
        ' given here is not matched against the SQL.
        RetrievePolInfo.Parameters.AddWithValue("@PolicyNumber", xToday)
        Dim DRPol As OleDbDataReader = RetrievePolInfo.ExecuteReader()
        ' Only the first matching row is read and the reader is never advanced, so both passes of
        ' the plan 113 path read the same row; HasRows is tested instead of this call's result.
        DRPol.Read()
        Do
            ' No row for the number: nothing is shown or calculated, and the bottom of the loop
            ' closes the connection and exits.
            If gotandmodeidentified = False And DRPol.HasRows = False Then
                policyretrieved = True
            ElseIf Not (gotandmodeidentified = False AndAlso DRPol.Item("StatusCode") = "1") Then
                If gotandmodeidentified = False Then
                    txtMode = UCase(Mid(DRPol.Item("Mode"), 1, 1))
                    If txtMode = "S" Or txtMode = "Y" Or txtMode = "H" Or txtMode = "Q" Or txtMode = "M" Then
                        ' Maturity test in months, with DOC positions 4–5 as month and 7–10 as
                        ' year; the + is numeric because the other operands are numbers. Month 6,
                        ' year Y and Term 20 give 6 + 12Y + 240, which is below Today.Year*12 +
                        ' Today.Month from month 7 of year Y+20 on, and True skips the policy.
                        todayMM_YYYY = Mid(DRPol.Item("DOC"), 4, 2) + Mid(DRPol.Item("DOC"), 7, 4) * 12 + DRPol.Item("Term") * 12 < Today.Year * 12 + Today.Month
                    End If
                End If

                If Not (gotandmodeidentified = False AndAlso todayMM_YYYY = True) Then
                    If gotandmodeidentified = False Then
                        ' The mapped code goes to the form's StatusCode field; it is not passed as
                        ' an argument to any routine.
                        StatusCode = CalcStatusCode(DRPol.Item("StatusCode"))
                        xPlan = DRPol.Item("PlanCode")
                        Term = DRPol.Item("Term")
                        PPT = DRPol.Item("PPT")
                        txtSumAssured = DRPol.Item("SumAssured")
                        txtMode = UCase(Mid(DRPol.Item("Mode"), 1, 1))
                        ' xModalprm is a form field; of the routines below only those for plans
                        ' 165, 179, 805, 806, 808 and 809 take it as an argument.
                        xModalprm = DRPol.Item("Premium")
                        If DRPol.Item("PlanCode") = "113" Then
                            ' A stored DOB sets DOBblanked True. PlanCodeidentified then stays
                            ' False, and the first pass skips straight to the entry-age step
                            ' below.
                            DOBblanked = Not IsDBNull(DRPol.Item("DOB"))
                            ' A null DOB on plan 113 sets PlanCodeidentified, so the first pass
                            ' skips the date block and the bottom of the loop exits without a
                            ' calculation.
                            If Not DOBblanked Then PlanCodeidentified = True
                        End If
                    End If

                    If Not (gotandmodeidentified = False AndAlso DOBblanked = True) Then
                        If Not (gotandmodeidentified = False AndAlso PlanCodeidentified = True) Then
                            ' Cleared so the rest of this pass, including the checks at the bottom
                            ' of the loop, behaves as on a first pass.
                            gotandmodeidentified = False

                            ' DOC is cut at positions 1–2, 4–5 and 7–10 and rebuilt in that order
                            ' as xDOC, with a single-character part padded by a leading zero.
                            Dim month As String = Mid(DRPol.Item("DOC"), 1, 2)
                            Dim dd As String = Mid(DRPol.Item("DOC"), 4, 2)
                            Dim yyyy As String = Mid(DRPol.Item("DOC"), 7, 4)

                            If month.Length < 2 Then
                                month = "0" + month
                            End If

                            If dd.Length < 2 Then
                                dd = "0" + dd
                            End If
                            xDOC = month & "/" & dd & "/" & yyyy
                            ' xFUP keeps only FUP positions 4–5 and 7–10, joined as two digits, a
                            ' slash and the year text.
                            dd = Mid(DRPol.Item("FUP"), 4, 2)

                            If dd.Length < 2 Then
                                dd = "0" + dd
                            End If
                            yyyy = Mid(DRPol.Item("FUP"), 7, 4)
                            xFUP = dd & "/" & yyyy

                            If xPlan = "805" Or xPlan = "806" Or xPlan = "808" Or xPlan = "809" Then
                                DOCblanked = IsDBNull(DRPol.Item("DOB"))
                            End If
                            If DOCblanked = False Then
                                month = Mid(DRPol.Item("DOB"), 1, 2)
                                dd = Mid(DRPol.Item("DOB"), 4, 2)
                                yyyy = Mid(DRPol.Item("DOB"), 7, 4)

                                If xPlan = "805" Or xPlan = "806" Or xPlan = "808" Or xPlan = "809" Then
                                    ' Val gives 0 for text that doesn't start with a number, so a
                                    ' non-numeric part also counts as zero here.
                                    DOBblankedinDB = Val(month) = 0 Or _
                                             Val(dd) = 0 Or _
                                             Val(yyyy) = 0
                                End If

                                If DOBblankedinDB = False Then
                                    If month.Length < 2 Then
                                        month = "0" + month
                                    End If
                                    If dd.Length < 2 Then
                                        dd = "0" + dd
                                    End If
                                    xDOB = month & "/" & dd & "/" & yyyy
                                    ' getage gets the rebuilt DOB before the dispatch; AgeToday,
                                    ' passed only to the 05 and 08 routines, is a form field not
                                    ' assigned in this method.
                                    getage(xDOB)
                                    ' The stored policy number replaces the typed one, in xToday
                                    ' and in ComboPolicy.
                                    xToday = DRPol.Item("PolicyNumber")

                                    ' The boxes show values as stored, so txtFUP shows the stored
                                    ' FUP even for mode S, where xFUP is rebuilt afterwards for
                                    ' the routines only.
                                    txtPlan.Text = xPlan
                                    txtSA.Text = txtSumAssured
                                    txtPolTerm.Text = Term
                                    txtPPT.Text = PPT
                                    txtDOC.Text = xDOC
                                    txtFUP.Text = xFUP
                                    ComboMode.Text = txtMode
                                    ComboPolicy.Text = xToday

                                    If txtMode = "S" Then
                                        Dim mmdd As String = Mid(xDOC, 4, 2)
                                        ' For mode S, xFUP becomes DOC positions 4–5 plus next
                                        ' year; + binds tighter than &, so Today.Year + 1 is added
                                        ' before the text is joined.
                                        xFUP = mmdd & "/" & Today.Year + 1
                                    End If
                                    ' One leading zero is stripped: "005" becomes "05" and "05"
                                    ' becomes "5", so the tests below need the shortened forms;
                                    ' codes without a leading zero are unchanged.
                                    If Mid(xPlan, 1, 1) = "0" Then xPlan = Mid(xPlan, 2, 2)
                                    ' The tests use If rather than ElseIf but name disjoint plan
                                    ' codes, with plans 48, 102, 162, 168 and 169 also split by
                                    ' mode, so a code reaches at most one routine. Plan 178 in
                                    ' mode S, plan 102 outside S, Y, H, Q and M, and unlisted
                                    ' codes only fill the form.
                                    If xPlan = "05" Or xPlan = "5" Or xPlan = "005" Then
                                        docalculations05(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP, AgeToday)
                                    End If

                                    If xPlan = "08" Or xPlan = "8" Or xPlan = "008" Then
                                        docalculations08(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP, AgeToday)
                                    End If

                                    If xPlan = "14" Or xPlan = "014" Or xPlan = "90" Or xPlan = "090" Or xPlan = "91" Or xPlan = "091" Or xPlan = "103" Then
                                        docalculations14(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "75" Or xPlan = "075" Or xPlan = "93" Or xPlan = "093" Then
                                        docalculations75(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    ' Plans 48 and 102 in mode S share docalculations48S; plan 48
                                    ' in other modes uses the plan 88 routine.
                                    If (xPlan = "48" Or xPlan = "048") And txtMode = "S" Then
                                        docalculations48S(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    If (xPlan = "48" Or xPlan = "048") And txtMode <> "S" Then
                                        docalculations88(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "88" Or xPlan = "088" Or xPlan = "89" Or xPlan = "089" Then
                                        docalculations88(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "123" Or xPlan = "124" Or xPlan = "125" Or xPlan = "126" Then
                                        docalculations123To126(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "133" Then
                                        docalculations133(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "102" And txtMode = "S" Then
                                        docalculations48S(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    ' Plan 102 in modes Y, H, Q or M uses the same routine as plan
                                    ' 14.
                                    If xPlan = "102" And (txtMode = "Y" Or txtMode = "H" Or txtMode = "Q" Or txtMode = "M") Then
                                        docalculations14(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "111" Then
                                        docalculations111(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "112" Then
                                        docalculations112(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "113" Then
                                        docalculations113(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "149" Then
                                        docalculations149(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "106" Or xPlan = "107" Or xPlan = "108" Then
                                        docalculations106(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    'Private endowment
                                    If xPlan = "151" Then
                                        docalculations151(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    'A10 series
                                    If xPlan = "154" Or xPlan = "155" Or xPlan = "156" Or xPlan = "157" Then
                                        docalculations154_155_156_157(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    'Agri Humsafar Bima
                                    If xPlan = "159" Then
                                        docalculations159(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    'Jeevan PragatI
                                    If xPlan = "162" And txtMode = "S" Then
                                        docalculations162S(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    If xPlan = "162" And txtMode <> "S" Then
                                        docalculations162YHQM(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "164" Or xPlan = "190" Then
                                        docalculations164190(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "165" Then
                                        ' Plan 165 is the only one given the rebuilt xDOB, along
                                        ' with the premium.
                                        docalculations165(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP, xModalprm, xDOB)
                                    End If

                                    If xPlan = "167" Then
                                        docalculations167(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    If xPlan = "168" And txtMode = "S" Then
                                        docalculations168S(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    If xPlan = "168" And txtMode <> "S" Then
                                        docalculations168(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    If xPlan = "169" And Not txtMode = "S" Then
                                        docalculations169(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    If xPlan = "169" And txtMode = "S" Then
                                        docalculations169S(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If
                                    'Jeevan Madhur
                                    If xPlan = "174" Then
                                        docalculations174(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    'Jeevan Sathi
                                    If xPlan = "178" And Not txtMode = "S" Then
                                        docalculations178(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP)
                                    End If

                                    'Jeevan Astha - LA179_16 defined
                                    If xPlan = "179" Then
                                        docalculations179(xToday, xPlan, Term, PPT, txtSumAssured, txtMode, xDOC, xFUP, xModalprm)
                                    End If
                                    'New Jeevan Shanti
                                    If xPlan = "805" Or xPlan = "806" Then
                                        ' CalEntryAge805 takes no arguments, so the DOB and DOC
                                        ' parts are stored in the shared 805 fields just before
                                        ' it, positions 1–2 as dd and 4–5 as mm. These plans only
                                        ' get here with a non-null DOB whose parts are all
                                        ' non-zero.
                                        DOBdd805 = Mid(DRPol.Item("DOB"), 1, 2)
                                        DOBmm805 = Mid(DRPol.Item("DOB"), 4, 2)
                                        DOByyyy805 = Mid(DRPol.Item("DOB"), 7, 4)
                                        DOCdd805 = Mid(DRPol.Item("DOC"), 1, 2)
                                        DOCmm805 = Mid(DRPol.Item("DOC"), 4, 2)
                                        DOCyyyy805 = Mid(DRPol.Item("DOC"), 7, 4)
                                        CalEntryAge805()
                                        ' The 805, 808 and 809 routines take the premium in place
                                        ' of plan code and sum assured; only 809 also gets the sum
                                        ' assured, and 808 gets no FUP.
                                        docalculations805(xToday, xModalprm, Term, PPT, txtMode, xDOC, xFUP)
                                    End If
                                    If xPlan = "808" Then
                                        DOBdd805 = Mid(DRPol.Item("DOB"), 1, 2)
                                        DOBmm805 = Mid(DRPol.Item("DOB"), 4, 2)
                                        DOByyyy805 = Mid(DRPol.Item("DOB"), 7, 4)
                                        DOCdd805 = Mid(DRPol.Item("DOC"), 1, 2)
                                        DOCmm805 = Mid(DRPol.Item("DOC"), 4, 2)
                                        DOCyyyy805 = Mid(DRPol.Item("DOC"), 7, 4)
                                        CalEntryAge805()
                                        docalculations808(xToday, xModalprm, Term, PPT, txtMode, xDOC)
                                    End If

                                    If xPlan = "809" Then
                                        DOBdd805 = Mid(DRPol.Item("DOB"), 1, 2)
                                        DOBmm805 = Mid(DRPol.Item("DOB"), 4, 2)
                                        DOByyyy805 = Mid(DRPol.Item("DOB"), 7, 4)
                                        DOCdd805 = Mid(DRPol.Item("DOC"), 1, 2)
                                        DOCmm805 = Mid(DRPol.Item("DOC"), 4, 2)
                                        DOCyyyy805 = Mid(DRPol.Item("DOC"), 7, 4)
                                        CalEntryAge805()
                                        docalculations809(xToday, xModalprm, Term, PPT, txtMode, xDOC, txtSumAssured)
                                    End If
                                    ' Setting Conn to Nothing after a calculation makes the
                                    ' cleanup at the bottom of the loop skip.
                                    RetrievePolInfo.Dispose()
                                    RetrievePolInfo = Nothing
                                    Conn.Close()
                                    Conn.Dispose()
                                    Conn = Nothing
                                    policyretrieved = True
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' Status "1" path: with Conn closed and Nothing here, the bottom of the loop exits
                ' without further cleanup.
                RetrievePolInfo.Dispose()
                RetrievePolInfo = Nothing
                Conn.Close()
                Conn.Dispose()
                Conn = Nothing
            End If

            ' These two blocks handle a DOB on plans 805 to 809 that had a zero part or was null:
            ' no routine ran, the flag is cleared, and since DOBblanked is False for those plans
            ' the code falls to the exit below.
            If DOBblankedinDB = True Then
                If gotandmodeidentified = True Then Continue Do
                DOBblankedinDB = False
                PlanCodeidentified = True
            End If

            If DOCblanked = True Then
                If gotandmodeidentified = True Then Continue Do
                DOCblanked = False
                PlanCodeidentified = True
            End If

            ' Every path except plan 113 with a stored DOB ends here; the cleanup runs only when
            ' the connection was not already closed above.
            If DOBblanked = False Then
                If Conn IsNot Nothing Then
                    todayMM_YYYY = False
                    DRPol.Close()
                    RetrievePolInfo.Dispose()
                    RetrievePolInfo = Nothing
                    Conn.Close()
                    Conn.Dispose()
                    Conn = Nothing
                End If
                Exit Sub
            End If

            ' Plan 113 with a stored DOB: EntryAge113 is computed from the DOC and DOB dd, mm and
            ' yyyy parts before the second pass, so it is set before docalculations113 runs.
            ' DOBblanked is cleared so that pass ends at the exit above, and the loop repeats at
            ' most once.
            DOBblanked = False
            DOBdd113 = Mid(DRPol.Item("DOB"), 1, 2)
            DOBmm113 = Mid(DRPol.Item("DOB"), 4, 2)
            DOByyyy113 = Mid(DRPol.Item("DOB"), 7, 4)
            docDD113 = Mid(DRPol.Item("DOC"), 1, 2)
            docMM113 = Mid(DRPol.Item("DOC"), 4, 2)
            docYYYY113 = Mid(DRPol.Item("DOC"), 7, 4)
            EntryAge113 = getentryage113(docDD113, docMM113, docYYYY113, DOBdd113, DOBmm113, DOByyyy113)
            gotandmodeidentified = True
        Loop While gotandmodeidentified
    End Sub

    ''' <summary>
    ''' Maps NewPolicyMaster's status, on Online Policy Update's scale, back to the codes the calculations
    ''' know, as POLICY_MASTER.NewStatusCode maps them forward. Any other code is kept.
    ''' </summary>
    Private Function CalcStatusCode(ByVal stcode As String) As String
        ' Cases compare text exactly, so "03" is not mapped like "3"; for example "13" returns
        ' "31" and "2" returns "41".
        Select Case stcode
            Case "3" : Return "21"
            Case "2" : Return "41"
            Case "13" : Return "31"
            Case "10" : Return "32"
            Case "14" : Return "33"
        End Select
        Return stcode
    End Function

End Class
