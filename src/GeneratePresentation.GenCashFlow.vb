' Reads one row of inputtoPresentation for the given pair of key strings and integer serial,
' stores its premium mode on the form, and hands control to a plan-specific cash-flow routine. The
' routine is chosen from the row's plan code and, for some plans, its premium term. Each branch
' closes and disposes the connection and command before calling its routine, passing only the same
' three keys rather than the data read here. Several plan codes share one routine, plans 802 and
' 811 call two routines in sequence, and plan 43 and codes matched by no branch finish without
' calling any routine.
Imports System.Data.OleDb
Imports System.IO.StringReader


Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ElseIf chain is tested top-down and the first match wins, so at most one branch runs.
    ''' Its effect lies entirely in ModeStoredForCombo and in whatever the called routines do, since
    ''' nothing is returned.
    ''' </summary>
    Sub GenCashFlow(ByVal xpsrno1 As String, ByVal xpsrno2 As String, ByVal xcsrno As Integer)
        Dim sSQL As String
        ' OleDb placeholders are positional, so the three AddWithValue calls below must stay in
        ' the order PSRNO1, PSRNO2, csrno. The "?" names themselves are ignored.
        sSQL = "select * from inputtoPresentation where PSRNO1=?  and PSRNO2=? and csrno=?"
        Dim objConnXLDB As OleDb.OleDbConnection
        objConnXLDB = New OleDb.OleDbConnection(m.strConnXLDB)
        ' The connection was just created, so its state is always Closed here and it is opened
        ' unconditionally in practice.
        If objConnXLDB.State = ConnectionState.Closed Then objConnXLDB.Open()
        Dim cmdInput As OleDbCommand = New OleDbCommand(sSQL, objConnXLDB)
        ' The If operator binds an empty string in place of a Nothing key, so a missing key
        ' searches for rows whose key is empty instead of passing a null parameter value.
        cmdInput.Parameters.AddWithValue("?", If(xpsrno1, String.Empty))
        cmdInput.Parameters.AddWithValue("?", If(xpsrno2, String.Empty))
        cmdInput.Parameters.AddWithValue("?", xcsrno)
        Dim myInputReader As OleDbDataReader = cmdInput.ExecuteReader()
        ' Read's result is not checked: when no row matches, the first field access below throws
        ' InvalidOperationException, so callers must pass the keys of an existing row. When
        ' several rows match, only the first one returned is used.
        myInputReader.Read()
        ' The mode is stored before any plan test, so it is set even for plan 43 or for a code
        ' that matches no branch.
        ModeStoredForCombo = myInputReader("premiummode")

        'Fill Cash Flow based on plan code ----------

        If myInputReader("plancode") = "43" Or myInputReader("plancode") = "043" Then
        ElseIf myInputReader("Plancode") = "14" Or myInputReader("Plancode") = "014" Or myInputReader("Plancode") = "88" Or myInputReader("Plancode") = "088" Or myInputReader("Plancode") = "90" Or myInputReader("Plancode") = "090" Or myInputReader("Plancode") = "91" Or myInputReader("Plancode") = "091" Or myInputReader("Plancode") = "133" Then
            ' Plan codes are compared as text, so padded and unpadded forms such as "14" and "014"
            ' must each be listed. Because the plan 43 test comes first and its branch is empty,
            ' "43" and "043" never reach a routine. This close, dispose and clear sequence is
            ' repeated in every dispatching branch.
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plans 14, 88, 90 and 91 in either padding, plus 133, share GSF_ENDOW. Further down,
            ' 103, 149 and the cases of 102, 178 and 136 with a term above 1 reuse it too.
            GSF_ENDOW(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "814" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 815, tested further down, reaches this same routine.
            GSF_ENDOW814(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "189" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW189(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "818" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 818 reuses GSF_816, as do plan 816 and plan 817 when its term is 1.
            GSF_816(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "89" Or myInputReader("Plancode") = "089" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW89(xpsrno1, xpsrno2, xcsrno)
        ElseIf (myInputReader("PlanCode") = "048" Or myInputReader("PlanCode") = "48") And myInputReader("PremiumTerm") = 1 Then
            ' The parentheses in the condition matter: And binds tighter than Or, so without them
            ' a code of "048" would match whatever the term.
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 48 splits on PremiumTerm: a term of 1 goes here, and a term above 1 goes to
            ' GSF_ENDOW48_L in the next branch. A term of 0 or below matches neither, and no later
            ' test covers plan 48, so nothing is called.
            GSF_ENDOW48_S(xpsrno1, xpsrno2, xcsrno)
        ElseIf (myInputReader("PlanCode") = "048" Or myInputReader("PlanCode") = "48") And myInputReader("PremiumTerm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW48_L(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "103" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 103 has no term split and runs the shared GSF_ENDOW for every term.
            GSF_ENDOW(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "114" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_WL114(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "149" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "815" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 815 has no routine of its own and runs the plan 814 routine.
            GSF_ENDOW814(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "162" And myInputReader("PremiumTerm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' The term is checked here before the single-term case, but the two tests cannot both
            ' hold. For example, plan 162 with term 5 lands here, term 1 falls to GSF_ENDOW162S in
            ' the next branch, and term 0 matches neither.
            GSF_ENDOW162R(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "162" And myInputReader("PremiumTerm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' GSF_ENDOW162S also serves plans 102, 159, 178 and 136 when their term is exactly 1.
            GSF_ENDOW162S(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "164" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_Term164(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "822" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_Term822(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "823" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_Term823(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "165" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW165(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "167" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW167(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "168" And myInputReader("PremiumTerm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 168 tests the single-term case first, the reverse of plan 162, but the outcome
            ' is the same: term 1 goes here and a term above 1 goes to GSF_ENDOW168R.
            GSF_ENDOW168S(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "168" And myInputReader("PremiumTerm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW168R(xpsrno1, xpsrno2, xcsrno)

        ElseIf myInputReader("Plancode") = "171" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plans 171 and 175 (next branch) both reuse the plan 165 routine.
            GSF_ENDOW165(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "175" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW165(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "816" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 816 shares GSF_816 with plans 818 and 817.
            GSF_816(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "913" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_913(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "186" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW186(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "190" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_Term190(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "75" Or myInputReader("Plancode") = "075" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_75(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "820" Or myInputReader("Plancode") = "820" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Only the exact text "820" selects this branch, with no padded variant.
            GSF_820(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "821" Or myInputReader("Plancode") = "821" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_821(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "93" Or myInputReader("Plancode") = "093" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_93(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "192" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_192(xpsrno1, xpsrno2, xcsrno)

        ElseIf myInputReader("Plancode") = "106" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_106(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "107" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_107(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "108" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_108(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "179" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_179(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "41" Or myInputReader("Plancode") = "50" Or myInputReader("Plancode") = "041" Or myInputReader("Plancode") = "050" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plans 41 and 50, each in two paddings, share GSF_4150.
            GSF_4150(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "102" And myInputReader("PremiumTerm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 102 is split by term: a term above 1 uses the general GSF_ENDOW, and exactly 1
            ' uses GSF_ENDOW162S in the next branch.
            GSF_ENDOW(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "102" And myInputReader("PremiumTerm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW162S(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "817" And myInputReader("PremiumTerm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Only plan 817 with a term of 1 has a branch. Plan 817 with any other term matches
            ' nothing, and no routine is called.
            GSF_816(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "159" And myInputReader("PremiumTerm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 159 with a term above 1 gets its own GSF_159R, while a term of 1 falls to the
            ' shared GSF_ENDOW162S below.
            GSF_159R(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "159" And myInputReader("PremiumTerm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW162S(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "184" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_184(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "185" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_185(xpsrno1, xpsrno2, xcsrno)

        ElseIf myInputReader("Plancode") = "809" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_809(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "802" And myInputReader("premiumterm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 802 with term 1 runs two routines in a fixed order, the ULIP one first and then
            ' the NOT_ULIP one, both given the same keys.
            GSF_802S_ULIP(xpsrno1, xpsrno2, xcsrno)
            GSF_802S_NOT_ULIP(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "802" And myInputReader("premiumterm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 802 with a term above 1 follows the same pair pattern with the R routines. A
            ' term of 0 or below matches neither 802 branch.
            GSF_802R_ULIP(xpsrno1, xpsrno2, xcsrno)
            GSF_802R_NOT_ULIP(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "811" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 811 has no term split, so both routines run for every term, the ULIP one first.
            GSF_811_ULIP(xpsrno1, xpsrno2, xcsrno)
            GSF_811_NOT_ULIP(xpsrno1, xpsrno2, xcsrno)

        ElseIf myInputReader("Plancode") = "805" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plans 805, 806 and 807 all run GSF_807.
            GSF_807(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "806" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_807(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "807" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_807(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "810" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 810 is matched on its exact text only and runs its own routine.
            GSF_810(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "812" Then
            ' Plan 812 is split by premium mode, not by term. Only the first character is tested:
            ' a mode starting with "S" goes to GSF_812_S, while any other mode, including an empty
            ' one, goes to GSF_812_S too (the regular mode has no routine of its own).
            If Mid(myInputReader("premiummode"), 1, 1) <> "S" Then
                ' Mid returns whatever characters exist up to the requested length, so a mode
                ' shorter than one character yields an empty string, which differs from "S" and
                ' takes this arm.
                objConnXLDB.Close()
                objConnXLDB.Dispose()
                objConnXLDB = Nothing
                cmdInput.Dispose()
                cmdInput = Nothing
                GSF_812_S(xpsrno1, xpsrno2, xcsrno)
            Else
                objConnXLDB.Close()
                objConnXLDB.Dispose()
                objConnXLDB = Nothing
                cmdInput.Dispose()
                cmdInput = Nothing
                GSF_812_S(xpsrno1, xpsrno2, xcsrno)
            End If

        ElseIf myInputReader("Plancode") = "005" Or myInputReader("Plancode") = "05" Or myInputReader("Plancode") = "5" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' These low codes are matched in three forms ("5", "05", "005") because the text
            ' comparison treats each padding as a distinct value.
            GSF_005(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "002" Or myInputReader("Plancode") = "02" Or myInputReader("Plancode") = "2" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plan 2 follows the same three-form matching as plan 5.
            GSF_002(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "008" Or myInputReader("Plancode") = "08" Or myInputReader("Plancode") = "8" Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_008(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "178" And myInputReader("premiumterm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' Plans 178 and 136 below repeat the plan 102 term split: term 1 goes to
            ' GSF_ENDOW162S, and a term above 1 goes to GSF_ENDOW.
            GSF_ENDOW162S(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "178" And myInputReader("premiumterm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            GSF_ENDOW(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "136" And myInputReader("premiumterm") > 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' For plan 136 the term above 1 is tested first, but as with 102 the two tests are
            ' exclusive.
            GSF_ENDOW(xpsrno1, xpsrno2, xcsrno)
        ElseIf myInputReader("Plancode") = "136" And myInputReader("premiumterm") = 1 Then
            objConnXLDB.Close()
            objConnXLDB.Dispose()
            objConnXLDB = Nothing
            cmdInput.Dispose()
            cmdInput = Nothing
            ' In the last branch, plan 136 with term 1 uses the single-term routine. A row that
            ' reaches the end of the chain unmatched, such as plan 136 with term 0 or an unlisted
            ' code, leaves the routine with no cash flow generated.
            GSF_ENDOW162S(xpsrno1, xpsrno2, xcsrno)
        End If
    End Sub

End Class
