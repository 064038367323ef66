' Runs the premium calculation for each selected policy number in turn, using one OleDb connection
' opened for the whole batch. Each number is looked up in NewPolicyMaster and filtered by status
' code, premium mode and remaining term. Its term, premium-paying term, sum assured, mode, DOC and
' FUP are then read, checked and copied into the form's input controls. The plan code picks one or
' more docalculations routines, which receive those values as arguments, and some plans first set
' shared entry-age fields. A policy that fails a check jumps to the NotWorkedOn label, sometimes
' after a message box, and the loop moves on to the next index.
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbException
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the Calculate All click. It reads count and policynumbers, which this method does
    ''' not fill, and indexes policynumbers from 1 to count; results come only from the per-plan
    ''' routines it calls.
    ''' </summary>
    Private Sub btnCalculateALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculateALL.Click
        ' These fields are reset on every click, before the empty-selection check, so they hold
        ' these values even when the method exits early.
        LA179_12 = 275
        LA179_16 = 325
        LA179_20 = 425
        LA165 = 8
        RN = -1
        D1.RowCount = 1

        ' With no selected policies the method stops here, before any connection is opened.
        If count = 0 Then
            Dim msgboxresult As Integer
            msgboxresult = MsgBox("No Policy Masters selected for calculation", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        Dim update As Integer
        Dim drdr As OleDbDataReader
        Dim STR As String
        Dim POLICYNO As String
        Dim PremTerm As Integer
        Dim PolTerm As Integer
        Dim SumAssured As Double
        Dim Premiummode As String = ""
        Dim documentdate As String
        Dim POLICYNUMBER As String
        Dim FUPMonth As String
        Dim FUPYear As String
        Dim FUPYYYY As String
        Dim Fupdate As String
        Dim DOBdd As String
        Dim DOBmm As String
        Dim DOByyyy As String
        Dim PLANCODE As String
        Dim DOB As String
        Dim Rnum As Integer


        Label13.Text = "Total Number of Policies : " + count.ToString
        Premiummode = ""
        Rnum = 1
        ' One connection serves every lookup in the loop and is closed and disposed only after the
        ' loop ends.
        Dim SQLConn As New OleDbConnection(u.strConnAgent)

        If SQLConn.State = ConnectionState.Open Then
            SQLConn.Close()
        End If
        SQLConn.Open()
        Dim msgboxresult1 As Integer

        ' Rnum runs from 1 to count inclusive; each skip jumps to NotWorkedOn, where Rnum is
        ' advanced, so a skipped policy does not end the loop.
        Do While Rnum <= count
            PB()
            POLICYNO = policynumbers(Rnum)
            ' The policy number is bound as a parameter, and a Nothing entry is sent as an empty
            ' string.
            Dim cmdPolicy As New OleDbCommand("select * from NewPolicyMaster where PolicyNumber=?", SQLConn)
            cmdPolicy.Parameters.AddWithValue("@PolicyNumber", If(POLICYNO, ""))
            drdr = cmdPolicy.ExecuteReader()
            ' The result of Read is not tested; HasRows guards the field reads that follow, so a
            ' number with no master row falls through to NotWorkedOn without a message.
            drdr.Read()
            ' The term test below reads this policy's own mode, not the one left by the policy before.
            If drdr.HasRows AndAlso Not IsDBNull(drdr("Mode")) Then Premiummode = UCase(Mid(drdr("Mode"), 1, 1))
            ' A policy is calculated only when CalcStatusCode maps its status to 21, 31, 33, 41 or
            ' 42 and, for modes S, Y, H, Q and M, its term has not run out. The term test counts
            ' months as month + year*12: a DOC in month 6 of year Y with a term of 20 gives 6 +
            ' 12Y + 240, and the policy is dropped once that is below the current year*12 + month.
            ' Failing any part skips the policy silently.
            If drdr.HasRows = True AndAlso Not (IsDBNull(drdr("StatusCode")) Or IsNothing(drdr("StatusCode"))) _
                AndAlso Not (IsNothing(drdr("Mode")) Or IsDBNull(drdr("Mode"))) _
                AndAlso CalcStatusCode(drdr("StatusCode")) <> "43" _
                AndAlso (CalcStatusCode(drdr("StatusCode")) = "21" Or CalcStatusCode(drdr("StatusCode")) = "31" Or CalcStatusCode(drdr("StatusCode")) = "41" Or CalcStatusCode(drdr("StatusCode")) = "42" Or CalcStatusCode(drdr("StatusCode")) = "33") _
                AndAlso (Not (Premiummode = "S" Or Premiummode = "Y" Or Premiummode = "H" Or Premiummode = "Q" Or Premiummode = "M") _
                OrElse Not (Mid(drdr("DOC"), 4, 2) + Mid(drdr("DOC"), 7, 4) * 12 + drdr("Term") * 12 < Today.Year * 12 + Today.Month)) Then

                ' StatusCode is a form-level field, overwritten for each accepted policy before
                ' its plan routine runs.
                StatusCode = CalcStatusCode(drdr("StatusCode"))
                PLANCODE = drdr("PlanCode")

                ' Plan codes in this list are not calculated; they take the Else branch at the end
                ' and show the No Master message instead.
                If Not (PLANCODE = "181" Or PLANCODE = "187" Or PLANCODE = "188" Or PLANCODE = "191" Or _
                    PLANCODE = "193" Or PLANCODE = "194" Or _
                     PLANCODE = "802" Or PLANCODE = "803" Or PLANCODE = "804" Or PLANCODE = "902" Or PLANCODE = "903" Or PLANCODE = "197") Then
                    PolTerm = drdr("Term")
                    PremTerm = drdr("PPT")
                    SumAssured = drdr("SumAssured")
                    Premiummode = UCase(Mid(drdr("Mode"), 1, 1))

                    ' xModalprm keeps the stored premium; plans 165, 179, 805, 806, 808 and 809
                    ' receive it as an argument.
                    xModalprm = drdr("Premium")
                    ' For plan 113, the entry age is worked out only when the DOB is present.
                    ' Otherwise the policy is skipped without a message.
                    If (drdr("PlanCode") = "113") Then
                        If Not IsDBNull(drdr("DOB")) Then
                            ' The parts are taken by position from dd/mm/yyyy text and converted
                            ' with CInt, so a non-numeric part raises an error rather than
                            ' becoming zero.
                            DOBdd113 = CInt(Mid(drdr("DOB"), 1, 2))
                            DOBmm113 = CInt(Mid(drdr("DOB"), 4, 2))
                            DOByyyy113 = CInt(Mid(drdr("DOB"), 7, 4))
                            docDD113 = CInt(Mid(drdr("DOC"), 1, 2))
                            docMM113 = CInt(Mid(drdr("DOC"), 4, 2))
                            docYYYY113 = CInt(Mid(drdr("DOC"), 7, 4))
                            EntryAge113 = getentryage113(docDD113, docMM113, docYYYY113, DOBdd113, DOBmm113, DOByyyy113)
                        Else
                            GoTo NotWorkedOn
                        End If
                    End If

                    ' documentdate, POLICYNUMBER and FUPMonth here hold the day, month and year
                    ' parts of DOC, taken by position.
                    documentdate = Mid(drdr("DOC"), 1, 2)
                    POLICYNUMBER = Mid(drdr("DOC"), 4, 2)
                    FUPMonth = Mid(drdr("DOC"), 7, 4)

                    ' A part shorter than two characters gets a leading zero, so STR keeps the
                    ' dd/mm/yyyy positions that the later Mid calls on STR rely on.
                    If documentdate.Length < 2 Then
                        documentdate = "0" & documentdate
                    End If
                    If POLICYNUMBER.Length < 2 Then
                        POLICYNUMBER = "0" & POLICYNUMBER
                    End If
                    STR = documentdate & "/" & POLICYNUMBER & "/" & FUPMonth

                    ' FUPYear holds the month of FUP and FUPYYYY its year, so Fupdate is in
                    ' mm/yyyy form; the day of FUP is not used.
                    FUPYear = Mid(drdr("FUP"), 4, 2)
                    If FUPYear.Length < 2 Then
                        FUPYear = "0" & FUPYear
                    End If

                    FUPYYYY = Mid(drdr("FUP"), 7, 4)
                    Fupdate = FUPYear & "/" & FUPYYYY
                    ' Plans 805, 806, 808 and 809 need a full DOB. A null DOB is reported, and
                    ' the policy is skipped.
                    If (PLANCODE = "805" Or PLANCODE = "806" Or PLANCODE = "808" Or PLANCODE = "809") _
                        AndAlso IsDBNull(drdr("DOB")) Then
                        update = MsgBox("DOB incorrect : Policy no:" & POLICYNO & ".", MsgBoxStyle.Information, u.strCompany)
                        GoTo NotWorkedOn
                    End If
                    DOBdd = Mid(drdr("DOB"), 1, 2)
                    DOBmm = Mid(drdr("DOB"), 4, 2)
                    DOByyyy = Mid(drdr("DOB"), 7, 4)
                    ' Val turns a non-numeric part into 0, so this check rejects both zero and
                    ' unreadable day, month or year values for plans 805, 806, 808 and 809.
                    If (PLANCODE = "805" Or PLANCODE = "806" Or PLANCODE = "808" Or PLANCODE = "809") _
                        AndAlso (Val(DOBdd) = 0 Or Val(DOBmm) = 0 Or Val(DOByyyy) = 0) Then
                        update = MsgBox("DOB incorrect : Policy no:" & POLICYNO & ".", 0)
                        GoTo NotWorkedOn
                    End If

                    If DOBdd.Length < 2 Then
                        DOBdd = "0" & DOBdd
                    End If
                    If DOBmm.Length < 2 Then
                        DOBmm = "0" & DOBmm
                    End If
                    ' DOB is rebuilt as padded dd/mm/yyyy; the same string is later passed to
                    ' docalculations165.
                    DOB = DOBdd & "/" & DOBmm & "/" & DOByyyy
                    ' getage runs before the plan dispatch; AgeToday, which the plan 05 and 08
                    ' routines receive, is not assigned anywhere in this method.
                    getage(DOB)
                    ' POLICYNO is replaced by the number stored in the record, and that value goes
                    ' to the form controls and the plan routines.
                    POLICYNO = drdr("PolicyNumber")
                    ' The controls are filled before any routine runs; txtFUP gets the stored FUP
                    ' even in mode S, because Fupdate is changed only afterwards.
                    txtPlan.Text = PLANCODE
                    txtSA.Text = SumAssured
                    txtPolTerm.Text = PolTerm
                    txtPPT.Text = PremTerm
                    txtDOC.Text = STR
                    txtFUP.Text = Fupdate
                    ComboMode.Text = Premiummode
                    ' In mode S, Fupdate becomes the DOC month with next year: for STR of the form
                    ' dd/06/yyyy it becomes 06/ followed by the current year plus one, because +
                    ' binds tighter than & and the year is summed before joining.
                    If Premiummode = "S" Then
                        Fupdate = Mid(STR, 4, 2) & "/" & Today.Year + 1
                    End If
                    ComboPolicy.Text = POLICYNO
                    ' An empty stored policy number skips all calculation without a message.
                    If POLICYNO <> "" Then
                        ' Outside mode S, FUP must fall at least one month after DOC, both counted
                        ' as month + year*12. DOC in month 6 of year Y gives 6 + 12Y, and an FUP
                        ' in month 6 of the same year gives the same value, so that policy is
                        ' reported and skipped.
                        If Premiummode <> "S" AndAlso (Val(Mid(STR, 4, 2)) + Val(Mid(STR, 7, 4)) * 12) >= (Val(Mid(Fupdate, 1, 2)) + Val(Mid(Fupdate, 4, 4)) * 12) Then
                            msgboxresult1 = MsgBox("Incorrect DOC/FUP in pol No.='" & POLICYNO & "'", MsgBoxStyle.Information, u.strCompany)
                            GoTo NotWorkedOn
                        End If

                        '*****As Per_plan calculations for  Single and Application Forms
                        If Mid(PLANCODE, 1, 1) = "0" Then
                            PLANCODE = Mid(PLANCODE, 2, 2)
                        End If
                        ' Each plan block is a separate If rather than an ElseIf chain. A code
                        ' that matches several blocks reaches every matching routine in order, and
                        ' a code that matches none is accepted but calculated by nothing.
                        If PLANCODE = "05" Or PLANCODE = "5" Or PLANCODE = "005" Then
                            ' Only the 05 and 08 routines take AgeToday as an extra argument.
                            docalculations05(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate, AgeToday)
                        End If
                        If PLANCODE = "08" Or PLANCODE = "8" Or PLANCODE = "008" Then
                            docalculations08(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate, AgeToday)
                        End If

                        If PLANCODE = "14" Or PLANCODE = "014" Or PLANCODE = "90" Or PLANCODE = "090" Or PLANCODE = "91" Or PLANCODE = "091" Or PLANCODE = "103" _
                              Or PLANCODE = "41" Or PLANCODE = "041" Or PLANCODE = "50" Or PLANCODE = "050" Or PLANCODE = "102" Or PLANCODE = "121" Then
                            docalculations14(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "75" Or PLANCODE = "075" Or PLANCODE = "93" Or PLANCODE = "093" Or PLANCODE = "74" Or PLANCODE = "074" Or PLANCODE = "73" Or PLANCODE = "073" _
                           Or PLANCODE = "76" Or PLANCODE = "076" Or PLANCODE = "24" Or PLANCODE = "024" Or PLANCODE = "25" Or PLANCODE = "025" Or PLANCODE = "26" Or PLANCODE = "026" Then
                            docalculations75(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        ' Plan 48 is split by mode: mode S goes to docalculations48S, and any
                        ' other mode shares docalculations88 with plans 88 and 89.
                        If (PLANCODE = "48" Or PLANCODE = "048") And Premiummode = "S" Then
                            docalculations48S(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If (PLANCODE = "48" Or PLANCODE = "048") And Premiummode <> "S" Then
                            docalculations88(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "88" Or PLANCODE = "088" Or PLANCODE = "89" Or PLANCODE = "089" Then
                            docalculations88(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "102" And Premiummode <> "S" Then
                            docalculations14(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "102" And Premiummode = "S" Then
                            docalculations14(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "111" Then
                            docalculations111(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "112" Then
                            docalculations112(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "113" Then
                            docalculations113(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "123" Or PLANCODE = "124" Or PLANCODE = "125" Or PLANCODE = "126" Then
                            docalculations123To126(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "133" Then
                            docalculations133(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "149" Then
                            docalculations149(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "106" Or PLANCODE = "107" Or PLANCODE = "108" Then
                            docalculations106(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "151" Then
                            docalculations151(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "154" Or PLANCODE = "155" Or PLANCODE = "156" Or PLANCODE = "157" Then
                            docalculations154_155_156_157(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "159" Then
                            docalculations159(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        ' Plans 162, 168 and 169 likewise choose between an S routine and one for
                        ' every other mode.
                        If PLANCODE = "162" And Premiummode = "S" Then
                            docalculations162S(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "162" And Premiummode <> "S" Then
                            docalculations162YHQM(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "164" Or PLANCODE = "190" Then
                            docalculations164190(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        ' Plan 165 also receives the stored premium and the rebuilt DOB, and plan
                        ' 179 below receives the stored premium.
                        If PLANCODE = "165" Then
                            docalculations165(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate, xModalprm, DOB)
                        End If
                        If PLANCODE = "167" Then
                            docalculations167(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "168" And Premiummode = "S" Then
                            docalculations168S(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "168" And Premiummode <> "S" Then
                            docalculations168(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "169" And Premiummode <> "S" Then
                            docalculations169(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "169" And Premiummode = "S" Then
                            docalculations169S(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If

                        If PLANCODE = "174" Then
                            docalculations174(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        ' Plan 178 has a routine only outside mode S; in mode S it is accepted but
                        ' nothing is calculated.
                        If PLANCODE = "178" And Premiummode <> "S" Then
                            docalculations178(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate)
                        End If
                        If PLANCODE = "179" Then
                            docalculations179(POLICYNO, PLANCODE, PolTerm, PremTerm, SumAssured, Premiummode, STR, Fupdate, xModalprm)
                        End If

                        ' Plans 805, 806, 808 and 809 store the DOB and DOC parts in shared fields
                        ' and call CalEntryAge805 before their routine. The DOB checks above
                        ' ensure the DOB here is not null and its parts are non-zero. These
                        ' routines take xModalprm in place of PLANCODE.
                        If PLANCODE = "805" Or PLANCODE = "806" Then
                            DOBdd805 = CInt(Mid(drdr("DOB"), 1, 2))
                            DOBmm805 = CInt(Mid(drdr("DOB"), 4, 2))
                            DOByyyy805 = CInt(Mid(drdr("DOB"), 7, 4))
                            DOCdd805 = CInt(Mid(drdr("DOC"), 1, 2))
                            DOCmm805 = CInt(Mid(drdr("DOC"), 4, 2))
                            DOCyyyy805 = CInt(Mid(drdr("DOC"), 7, 4))
                            CalEntryAge805()
                            docalculations805(POLICYNO, xModalprm, PolTerm, PremTerm, Premiummode, STR, Fupdate)
                        End If

                        ' Plan 808 repeats the same field setup, but its routine receives no
                        ' Fupdate.
                        If PLANCODE = "808" Then
                            DOBdd805 = CInt(Mid(drdr("DOB"), 1, 2))
                            DOBmm805 = CInt(Mid(drdr("DOB"), 4, 2))
                            DOByyyy805 = CInt(Mid(drdr("DOB"), 7, 4))
                            DOCdd805 = CInt(Mid(drdr("DOC"), 1, 2))
                            DOCmm805 = CInt(Mid(drdr("DOC"), 4, 2))
                            DOCyyyy805 = CInt(Mid(drdr("DOC"), 7, 4))
                            CalEntryAge805()
                            docalculations808(POLICYNO, xModalprm, PolTerm, PremTerm, Premiummode, STR)
                        End If

                        If PLANCODE = "809" Then
                            DOBdd805 = CInt(Mid(drdr("DOB"), 1, 2))
                            DOBmm805 = CInt(Mid(drdr("DOB"), 4, 2))
                            DOByyyy805 = CInt(Mid(drdr("DOB"), 7, 4))
                            DOCdd805 = CInt(Mid(drdr("DOC"), 1, 2))
                            DOCmm805 = CInt(Mid(drdr("DOC"), 4, 2))
                            DOCyyyy805 = CInt(Mid(drdr("DOC"), 7, 4))
                            CalEntryAge805()
                            ' Among these plans, only docalculations809 also receives SumAssured.
                            docalculations809(POLICYNO, xModalprm, PolTerm, PremTerm, Premiummode, STR, SumAssured)
                        End If
                    Else
                        ' This message is reached only for the excluded plan codes listed above,
                        ' not for a missing record.
                        msgboxresult1 = MsgBox("No Master for Policy Number=" & POLICYNO, MsgBoxStyle.Information, u.strCompany)
                    End If
                End If
            End If

' Skipped and calculated policies both reach this label, so advancing Rnum is the only per-policy
' step after it.
NotWorkedOn:

            Rnum = Rnum + 1

        Loop
        ' After the loop, PB1 is set back to 0 and the connection is released. One completion
        ' message is then shown, however many policies were skipped.
        PB1.Value = 0
        SQLConn.Close()
        SQLConn.Dispose()
        update = MsgBox("Calculation Completed", MsgBoxStyle.Information, u.strCompany)
    End Sub


End Class
