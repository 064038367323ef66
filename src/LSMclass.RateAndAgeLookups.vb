' Looks up policy rates and factors in the OleDb database named by u.strConnXLDB and works out
' ages from date strings. Each lookup opens its own connection and binds positional parameters. It
' reads only the first matching row and puts the value in a result variable, or returns it, with 0
' when nothing matches. The age routines parse dd?mm?yyyy text by character position and round to
' the nearest birthday: a month remainder of 6 or more adds a year. Results stay in those
' variables until the next call overwrites them, so callers read them straight after each call.
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.Module8


Partial Public Class LSMclass


    ''' <summary>
    ''' Finds the row whose sum-assured band safrom..sato contains xSA and whose term equals
    ''' xPolTerm, and sets FABrate. For example, xSA 150000 with term 20 matches a band like
    ''' 100000..199999 for term 20.
    ''' </summary>
    Public Shared Sub FindFABMoneyBack(ByVal xSA, ByVal xPolTerm)
        Dim strSQL As String
        strSQL = "select FAB from FABMoneyBack WHERE safrom <= ? AND sato >= ?"
        strSQL = strSQL & " and term = ?"
        Dim cnSQL As New OleDbConnection(u.strConnXLDB)
        Dim drSQL As OleDbDataReader
        Dim cmSQL As OleDbCommand
        If cnSQL.State = ConnectionState.Closed Then cnSQL.Open()
        cmSQL = New OleDbCommand(strSQL, cnSQL)
        ' OleDb ignores parameter names and binds in order, so xSA is added twice to fill both
        ' band placeholders before the term.
        cmSQL.Parameters.AddWithValue("?", Val(xSA))
        cmSQL.Parameters.AddWithValue("?", Val(xSA))
        cmSQL.Parameters.AddWithValue("?", Val(xPolTerm))
        drSQL = cmSQL.ExecuteReader
        ' HasRows says whether any row matched at all; when one did, the value comes from the
        ' first row that Read moved to.
        drSQL.Read()
        With drSQL
            If drSQL.HasRows <> True Then
                FABrate = 0
            Else
                FABrate = drSQL("FAB")
            End If

            .Close()
        End With
        drSQL = Nothing

        cmSQL.Dispose()
        cmSQL = Nothing

        cnSQL.Close()
        cnSQL.Dispose()
        cnSQL = Nothing

    End Sub

    ''' <summary>
    ''' Sets PaidUpFactorMB from the plan and duration. Appending "" makes a Nothing plan bind as an
    ''' empty string.
    ''' </summary>
    Public Shared Sub FindPaidUpFactorMB(ByVal xplan, ByVal PaidUpDurationMB)
        Dim strSQL As String
        strSQL = "select Paidupfactor from PaidUpValuesMoneyBack WHERE planno=?"
        strSQL = strSQL & " and duration=?"
        Dim cnSQL As New OleDbConnection(u.strConnXLDB)
        Dim drSQL As OleDbDataReader
        Dim cmSQL As OleDbCommand
        If cnSQL.State = ConnectionState.Closed Then cnSQL.Open()
        cmSQL = New OleDbCommand(strSQL, cnSQL)
        cmSQL.Parameters.AddWithValue("?", xplan & "")
        cmSQL.Parameters.AddWithValue("?", Val(PaidUpDurationMB))
        drSQL = cmSQL.ExecuteReader
        'taking the paid up values for given policy
        drSQL.Read()
        With drSQL
            If drSQL.HasRows <> True Then
                PaidUpFactorMB = 0
            Else
                PaidUpFactorMB = drSQL("PaidUpFactor")
            End If

            .Close()
        End With
        drSQL = Nothing

        cmSQL.Dispose()
        cmSQL = Nothing

        cnSQL.Close()
        cnSQL.Dispose()
        cnSQL = Nothing

    End Sub

    ''' <summary>
    ''' Sets SVrate from the svtable row for this term and duration in years, or 0 when none exists.
    ''' </summary>
    Public Shared Sub FindSVrate(ByVal xpolterm, ByVal Durationinyrs)
        Dim strSQL As String
        strSQL = "select svvalue from svtable  where term =? and duration=?"
        Dim cnSQL As New OleDbConnection(u.strConnXLDB)
        Dim drSQL As OleDbDataReader
        Dim cmSQL As OleDbCommand
        If cnSQL.State = ConnectionState.Closed Then cnSQL.Open()
        cmSQL = New OleDbCommand(strSQL, cnSQL)
        cmSQL.Parameters.AddWithValue("?", Val(xpolterm))
        cmSQL.Parameters.AddWithValue("?", Val(Durationinyrs))
        drSQL = cmSQL.ExecuteReader
        drSQL.Read()
        With drSQL
            If drSQL.HasRows <> True Then
                SVrate = 0
            Else
                SVrate = drSQL("svvalue")
            End If

        End With
        cnSQL.Close()
    End Sub

    ''' <summary>
    ''' Sets SVfactorWL from svtableWL, keyed by current age, with DurationInYrs bound to the term
    ''' column.
    ''' </summary>
    Public Shared Sub FindSVrateWL(ByVal agetoday, ByVal DurationInYrs)
        Dim strSQL As String
        strSQL = "select svfactor from svtableWL  where age =? and term=?"
        Dim cnSQL As New OleDbConnection(u.strConnXLDB)
        Dim drSQL As OleDbDataReader
        Dim cmSQL As OleDbCommand
        If cnSQL.State = ConnectionState.Closed Then cnSQL.Open()
        cmSQL = New OleDbCommand(strSQL, cnSQL)
        cmSQL.Parameters.AddWithValue("?", Val(agetoday))
        cmSQL.Parameters.AddWithValue("?", Val(DurationInYrs))
        drSQL = cmSQL.ExecuteReader
        drSQL.Read()
        With drSQL
            If drSQL.HasRows <> True Then
                SVfactorWL = 0
            Else
                SVfactorWL = drSQL("svfactor")
            End If

        End With
        cnSQL.Close()
        cnSQL.Dispose()
        cnSQL = Nothing
    End Sub


    ''' <summary>
    ''' Sets AgeToday from a dd?mm?yyyy birth date. Borrowing takes 30 days for a month and 12
    ''' months for a year. Example: today 10/03/2024 and birth 15/08/1990 give DD1 40, MM1 2, then
    ''' MM1 14 and YYYY1 2023. diffMM is 6 and diffYYYY is 33, so AgeToday is 34.
    ''' </summary>
    Public Shared Sub getage(ByVal xdob)
        Dim DD1, MM1, YYYY1, DD2, MM2, YYYY2 As String
        DD1 = Today.Day
        MM1 = Today.Month
        YYYY1 = Today.Year
        DD2 = Mid(xdob, 1, 2)
        MM2 = Mid(xdob, 4, 2)
        YYYY2 = Mid(xdob, 7, 4)
        ' The String pieces are converted to numbers implicitly by Val and by the subtractions
        ' that follow.
        If Val(DD1) < Val(DD2) Then
            DD1 = Val(DD1) + 30
            MM1 = Val(MM1) - 1
        End If
        ' The day remainder affects the result only through the month borrow above. Just months
        ' and years decide the age.
        diffDD = (DD1 - DD2)
        If Val(MM1) < Val(MM2) Then
            MM1 = MM1 + 12
            YYYY1 = YYYY1 - 1
        End If
        diffMM = (MM1 - MM2)
        diffYYYY = (YYYY1 - YYYY2)
        If diffMM <= 5 Then
            AgeToday = diffYYYY
        Else
            AgeToday = diffYYYY + 1
        End If
    End Sub

    ''' <summary>
    ''' Same rounding as getage, but measured to the commencement date xdoc, and it sets EntryAge.
    ''' Example: doc 01/04/2020 and birth 20/10/1985 give Diff2 5 and Diff3 34, so EntryAge is 34.
    ''' </summary>
    Public Shared Sub getEntryAge(ByVal xdob, ByVal xdoc)
        Dim docDD, docMM, docYYYY, DOBDD, DOBMM, DOBYYYY As String
        Dim Diff1, Diff2, Diff3 As Integer
        docDD = Mid(xdoc, 1, 2)
        docMM = Mid(xdoc, 4, 2)
        docYYYY = Mid(xdoc, 7, 4)
        DOBDD = Mid(xdob, 1, 2)
        DOBMM = Mid(xdob, 4, 2)
        DOBYYYY = Mid(xdob, 7, 4)
        Diff1 = 0
        Diff2 = 0
        Diff3 = 0

        If Val(docDD) < Val(DOBDD) Then
            docDD = Val(docDD) + 30
            docMM = Val(docMM) - 1
        End If
        Diff1 = (docDD - DOBDD)
        If Val(docMM) < Val(DOBMM) Then
            docMM = docMM + 12
            docYYYY = docYYYY - 1
        End If
        Diff2 = (docMM - DOBMM)
        Diff3 = (docYYYY - DOBYYYY)
        If Diff2 <= 5 Then
            EntryAge = Diff3
        Else
            EntryAge = Diff3 + 1
        End If
    End Sub

    ''' <summary>
    ''' Takes the date parts as separate numbers. Below 19 completed years it keeps completed years,
    ''' so 18 years 8 months gives 18. From 19 up it rounds like getEntryAge, so 30 years 7 months
    ''' gives 31. The parameters are ByVal, so the borrowing does not change the caller's values.
    ''' </summary>
    Public Shared Function getentryage113(ByVal docDD113, ByVal docMM113, ByVal docYYYY113, ByVal DOBdd113, ByVal DOBmm113, ByVal DOByyyy113)
        If docDD113 < DOBdd113 Then
            docDD113 = docDD113 + 30
            docMM113 = docMM113 - 1
        End If
        diffDD = (docDD113 - DOBdd113)
        If docMM113 < DOBmm113 Then
            docMM113 = docMM113 + 12
            docYYYY113 = docYYYY113 - 1
        End If
        diffMM = (docMM113 - DOBmm113)
        diffYYYY = (docYYYY113 - DOByyyy113)
        If diffYYYY < 19 Then
            EntryAge113 = diffYYYY
        ElseIf diffMM <= 5 Then
            EntryAge113 = diffYYYY
        Else
            EntryAge113 = diffYYYY + 1
        End If
        ' The result is returned and also left in EntryAge113, with the differences in diffDD,
        ' diffMM and diffYYYY.
        getentryage113 = EntryAge113
    End Function

    ''' <summary>
    ''' Sets gmv165 to the Matsa value for this entry age and term, or 0 when there is no such row.
    ''' </summary>
    Public Shared Sub getGMV165(ByVal EntryAge, ByVal DurationInYrs)
        Dim qry1 As String = ""
        Dim cnSQL As New OleDbConnection(u.strConnXLDB)
        Dim cmSQL As OleDbCommand
        Dim drSQL As OleDbDataReader

        qry1 = "select Matsa from  JeevanSaralMatValues where "
        qry1 = qry1 & "( age=?) and ("
        qry1 = qry1 & " term =?)"

        If cnSQL.State = ConnectionState.Closed Then cnSQL.Open()
        cmSQL = New OleDbCommand(qry1, cnSQL)
        cmSQL.Parameters.AddWithValue("?", Val(EntryAge))
        cmSQL.Parameters.AddWithValue("?", Val(DurationInYrs))
        drSQL = cmSQL.ExecuteReader

        drSQL.Read()
        With drSQL
            If drSQL.HasRows <> True Then
                gmv165 = 0
            Else
                gmv165 = drSQL("matsa")
            End If
            .Close()
        End With
        drSQL = Nothing

        cmSQL.Dispose()
        cmSQL = Nothing
        cnSQL.Close()
        cnSQL.Dispose()
        cnSQL = Nothing
    End Sub

    ''' <summary>
    ''' Returns the LA rate for plan, duration and MorD, or 0 when no row exists. Val turns a plan
    ''' code like "814" into 814 for the plan column.
    ''' </summary>
    Public Shared Function getLArate(ByVal Plancode As String, ByVal iForFAB As Integer, ByVal MorD As String)
        Dim dLA As Double
        dLA = 0
        Dim cnSQL As OleDbConnection
        Dim cmSQL As OleDbCommand
        Dim drSQL As OleDbDataReader
        Dim strSQL As String
        strSQL = "select LA from LAtable" & " where plan=?" & _
                 "  and duration=? and MorD=?"
        cnSQL = New OleDbConnection(u.strConnXLDB)
        With cnSQL
            If cnSQL.State = ConnectionState.Closed Then
                cnSQL.Open()
            End If
            cmSQL = New OleDbCommand(strSQL, cnSQL)
            cmSQL.Parameters.AddWithValue("?", Val(Plancode))
            cmSQL.Parameters.AddWithValue("?", iForFAB)
            cmSQL.Parameters.AddWithValue("?", MorD & "")
            drSQL = cmSQL.ExecuteReader()
            drSQL.Read()
            If drSQL.HasRows Then
                dLA = drSQL("LA")
            End If

            cmSQL.Dispose() : cmSQL = Nothing
            .Close()
            .Dispose() : cnSQL = Nothing
        End With
        getLArate = dLA
    End Function


    ''' <summary>
    ''' Sets VestedBonus to the bonus per thousand sum assured that accrues between the commencement
    ''' year and the FUP year. It scales this by xsa.
    ''' </summary>
    Public Shared Sub CalBonusFromTable01(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cnSQL As New OleDbConnection(u.strConnXLDB)
        Dim cmSQL As OleDbCommand
        Dim drSQL As OleDbDataReader
        Dim strSQL As String = ""


        strSQL = "select BonusAmount from bonusrates01 where "
        strSQL = strSQL & "( Commyear=?) and ("
        strSQL = strSQL & " commmonth =?"
        strSQL = strSQL & ") and ("
        strSQL = strSQL & " SAfrom <=? and "
        strSQL = strSQL & " SAto >=?)"


        If cnSQL.State = ConnectionState.Closed Then cnSQL.Open()
        cmSQL = New OleDbCommand(strSQL, cnSQL)
        ' The commencement year is characters 7 to 10 of xDOC. AorJ is matched against the
        ' commmonth column.
        cmSQL.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        cmSQL.Parameters.AddWithValue("?", AorJ & "")
        cmSQL.Parameters.AddWithValue("?", Val(xsa))
        cmSQL.Parameters.AddWithValue("?", Val(xsa))
        drSQL = cmSQL.ExecuteReader

        drSQL.Read()

        With drSQL
            If drSQL.HasRows <> True Then
                VBonDOC = 0
            Else
                VBonDOC = drSQL("bonusAmount")
            End If
        End With
        ' The connection is closed after the first lookup. The State check below reopens it for
        ' the second query.
        cnSQL.Close()


        VBonFUP = 0
        ' The FUP year is read from characters 4 to 7 of xfup. The second lookup runs only when
        ' that year is below 2012; otherwise VBonFUP stays 0 and the whole DOC-year amount counts.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            strSQL = "select BonusAmount from  bonusrates01 where "
            strSQL = strSQL & "( Commyear=?) and ("
            strSQL = strSQL & " commmonth =?"
            strSQL = strSQL & ") and ("

            strSQL = strSQL & " SAfrom <=? and "
            strSQL = strSQL & " SAto >=?)"
            If cnSQL.State = ConnectionState.Closed Then cnSQL.Open()
            cmSQL = New OleDbCommand(strSQL, cnSQL)
            cmSQL.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            cmSQL.Parameters.AddWithValue("?", AorJ & "")
            cmSQL.Parameters.AddWithValue("?", Val(xsa))
            cmSQL.Parameters.AddWithValue("?", Val(xsa))
            drSQL = cmSQL.ExecuteReader

            drSQL.Read()

            With drSQL
                ' A blank BonusAmount is treated like a missing row, so VBonFUP stays 0.
                If drSQL.HasRows <> True OrElse drSQL("BONUSaMOUNT").ToString = "" Then
                Else
                    VBonFUP = drSQL("bonusamount")
                End If
            End With
            cnSQL.Close()
        End If
        cnSQL.Dispose()
        cnSQL = Nothing
        ' Example: VBonDOC 500, VBonFUP 200 and xsa 100000 give 300 × 100000 / 1000 = 30000, which
        ' is stored as text.
        VestedBonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString
    End Sub
End Class
