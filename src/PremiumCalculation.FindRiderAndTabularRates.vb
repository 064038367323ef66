' Looks up insurance rates from an OLE DB database and checks the format of a date-of-birth
' string. Each lookup creates its own connection from u.strConnXLDB and runs a SELECT keyed on
' age, term and premium term, or on plan as well. It reads only the first matching row and stores
' the rate in a class field (CIRate, PWBRate, TPrate, TRrate or TRrate168), which is 0 when no row
' matches. Callers read that field after the call, so several methods sharing one field overwrite
' each other and the caller must read the value between calls. CheckDOB_H reports the first failed
' check in a message box and sets validBit only when every check passes.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the CIRRates162 rate for entry age, term and premium term into CIRate. OLE DB binds
    ''' each ? by position, not by the @ name, so the AddWithValue calls must stay in the same order
    ''' as the placeholders: age, term, premterm.
    ''' </summary>
    Private Sub FindCIRiderRate162(ByVal EntryAge, ByVal PolTerm, ByVal ppt)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        sqlstr1 = "SELECT rate from CIRRates162 where age = ?"
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@age", EntryAge)
        cmd.Parameters.AddWithValue("@term", PolTerm)
        cmd.Parameters.AddWithValue("@premterm", ppt)

        ' The connection was just created, so it is always Closed here and Open always runs.
        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        ' Read moves to the first row, and HasRows then says whether any row matched. Only that
        ' first row is used, so if several rows match the key, the later ones are ignored.
        sqlReader.Read()
        If sqlReader.HasRows Then
            ' CDbl converts the column value; a NULL rate in a matched row cannot be converted and
            ' raises an exception instead of giving 0.
            CIRate = CDbl(sqlReader("rate"))
        Else
            CIRate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    ''' <summary>
    ''' Does the same lookup against CIRRates168 and writes the same CIRate field, so whichever of
    ''' the two CI lookups runs last decides the value.
    ''' </summary>
    Private Sub FindCIRiderRate168(ByVal EntryAge, ByVal PolTerm, ByVal ppt)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        sqlstr1 = "SELECT rate from CIRRates168 where age = ?"
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@age", EntryAge)
        cmd.Parameters.AddWithValue("@term", PolTerm)
        cmd.Parameters.AddWithValue("@premterm", ppt)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            CIRate = CDbl(sqlReader("rate"))
        Else
            CIRate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    Private Sub FINDPWBriderRate(ByVal entryAgeValue, ByVal polterm, ByVal ppt)
        Dim cmd As OleDbCommand
        Dim dbConnection As OleDbConnection
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        ' The age comes from the class field Age. Ages below 20 are raised to 20 on that field
        ' itself, so later code also sees the new value. For example, Age 17 becomes 20, and the
        ' age-20 row is read.
        If Age < 20 Then Age = 20
        dbConnection = New OleDbConnection(u.strConnXLDB)
        ' Age is joined into the SQL text rather than bound, so only term and premterm are ?
        ' placeholders. The two AddWithValue calls fill them in that order.
        sqlstr1 = "SELECT rate from pwbratesnew where age =" & Age
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@term", polterm)
        cmd.Parameters.AddWithValue("@premterm", ppt)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            PWBRate = CDbl(sqlReader("rate"))
        Else
            PWBRate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    ''' <summary>
    ''' Reads the TPrates rate into TPrate for plan, term, premium term and age. Unlike the other
    ''' lookups, a missing row does not give 0; it falls back to a computed table value.
    ''' </summary>
    Private Sub FindTabularPrm(ByVal plan, ByVal rateAge, ByVal policyterm, ByVal prmterm)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        ' The placeholder order is planno, term, premterm, age, which differs from this method's
        ' parameter order. The AddWithValue calls below follow the placeholder order, and that is
        ' what binding uses.
        sqlstr1 = "SELECT Rate from TPrates where planno = ?"
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ?"
        sqlstr1 = sqlstr1 & " and age = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@planno", plan)
        cmd.Parameters.AddWithValue("@term", policyterm)
        cmd.Parameters.AddWithValue("@premterm", prmterm)
        cmd.Parameters.AddWithValue("@age", rateAge)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TPrate = CDbl(sqlReader("rate"))
        Else
            ' The fallback takes its arguments as plan, term, premium term, age. Its result
            ' replaces the database rate only when TPrates has no matching row.
            TPrate = TPrates.TPRateTables.TPratesNew(plan, policyterm, prmterm, rateAge)
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    ''' <summary>
    ''' Uses the same key and binding order as FindTabularPrm but reads TPrates179, and gives 0 on a
    ''' miss instead of a fallback.
    ''' </summary>
    Private Sub FindTabularPrm179(ByVal plan, ByVal rateAge, ByVal policyterm, ByVal prmterm)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        sqlstr1 = "SELECT Rate from TPrates179 where planno = ?"
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ?"
        sqlstr1 = sqlstr1 & " and age = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@planno", plan)
        cmd.Parameters.AddWithValue("@term", policyterm)
        cmd.Parameters.AddWithValue("@premterm", prmterm)
        cmd.Parameters.AddWithValue("@age", rateAge)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TPrate = CDbl(sqlReader("rate"))
        Else
            TPrate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    Private Sub FindTabularPrm186(ByVal plan, ByVal rateAge, ByVal policyterm, ByVal prmterm)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        ' The FirstYear column is aliased as rate so that the shared read, sqlReader("rate"),
        ' finds it.
        sqlstr1 = "SELECT FirstYear as rate from TPrates186 where planno = ?"
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ?"
        sqlstr1 = sqlstr1 & " and age = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@planno", plan)
        cmd.Parameters.AddWithValue("@term", policyterm)
        cmd.Parameters.AddWithValue("@premterm", prmterm)
        cmd.Parameters.AddWithValue("@age", rateAge)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TPrate = CDbl(sqlReader("rate"))
        Else
            TPrate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub

    ''' <summary>
    ''' Reads SubseYear from the same TPrates186 row that FindTabularPrm186 reads FirstYear from.
    ''' Both write TPrate, so a caller that needs both values must save the first before calling the
    ''' second.
    ''' </summary>
    Private Sub FindTabularPrm186S(ByVal plan, ByVal rateAge, ByVal policyterm, ByVal prmterm)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        sqlstr1 = "SELECT SubseYear as rate from TPrates186 where planno = ?"
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ?"
        sqlstr1 = sqlstr1 & " and age = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@planno", plan)
        cmd.Parameters.AddWithValue("@term", policyterm)
        cmd.Parameters.AddWithValue("@premterm", prmterm)
        cmd.Parameters.AddWithValue("@age", rateAge)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TPrate = CDbl(sqlReader("rate"))
        Else
            TPrate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    Private Sub FindTermRiderRate(ByVal rateAge, ByVal Polterm, ByVal ppt)
        Dim Rage As Integer = 0
        ' Assigning the untyped argument to an Integer converts it. With Option Strict Off this
        ' happens implicitly, and a non-numeric age fails here.
        Rage = rateAge

        ' Only the local copy is raised to 20, so the caller's age is unchanged. For example, an
        ' age of 18 reads the age-20 row.
        If Rage < 20 Then Rage = 20
        Dim cmd As OleDbCommand
        Dim dbConnection As OleDbConnection
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        dbConnection = New OleDbConnection(u.strConnXLDB)
        sqlstr1 = "SELECT rate from ridersratenew where age =" & Rage
        ' The premium term is fixed at 100 and the rider code at 1 in the SQL text. That leaves
        ' term as the only ? placeholder, so the ppt argument plays no part in the query.
        sqlstr1 = sqlstr1 & " and term = ? and premterm =" & "100" & " and ridercode = 1"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@term", Polterm)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TRrate = CDbl(sqlReader("rate"))
        Else
            TRrate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    ''' <summary>
    ''' Reads termriders162 with all three keys bound and rider code fixed at 1. The rate goes to
    ''' TRrate, the same field FindTermRiderRate, FindTermRiderRate178 and FindTermRiderRateSPLP
    ''' write.
    ''' </summary>
    Private Sub FindTermRiderRate162(ByVal rateAge, ByVal Polterm, ByVal ppt)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        sqlstr1 = "SELECT rate from termriders162 where age = ?"
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ? and ridercode = 1"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@age", rateAge)
        cmd.Parameters.AddWithValue("@term", Polterm)
        cmd.Parameters.AddWithValue("@premterm", ppt)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TRrate = CDbl(sqlReader("rate"))
        Else
            TRrate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    ''' <summary>
    ''' Writes TRrate168, not TRrate, so it does not disturb the other term rider results. This
    ''' query filters on rider code 1.
    ''' </summary>
    Private Sub FindTermRiderRate168(ByVal rateAge, ByVal Polterm, ByVal ppt)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        ' When the policy term equals the premium term, the row with premium term 100 is read and
        ' ppt is not bound. For example, term 20 with ppt 20 reads premterm 100, while term 20
        ' with ppt 10 reads premterm 10. Each branch builds its own command, so the parameter
        ' count matches that branch's placeholders.
        If Polterm <> ppt Then
            sqlstr1 = "select rate from RidersRateNew where age = ? and "
            sqlstr1 = sqlstr1 & " term = ? and premterm = ? and ridercode = 1"
            cmd = New OleDbCommand(sqlstr1, dbConnection)
            cmd.Parameters.AddWithValue("@age", rateAge)
            cmd.Parameters.AddWithValue("@term", Polterm)
            cmd.Parameters.AddWithValue("@premterm", ppt)
        Else
            sqlstr1 = "select rate from RidersRateNew where age = ? and "
            sqlstr1 = sqlstr1 & " term = ? and premterm=100 and ridercode = 1"
            cmd = New OleDbCommand(sqlstr1, dbConnection)
            cmd.Parameters.AddWithValue("@age", rateAge)
            cmd.Parameters.AddWithValue("@term", Polterm)
        End If

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TRrate168 = CDbl(sqlReader("rate"))
        Else
            TRrate168 = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    ''' <summary>
    ''' The second key is accumulationperiod rather than term, bound from AP. The order of age,
    ''' accumulation period and premium term matches the placeholders.
    ''' </summary>
    Private Sub FindTermRiderRate178(ByVal rateAge, ByVal AP, ByVal ppt)
        Dim cmd As OleDbCommand
        Dim dbConnection As New OleDbConnection(u.strConnXLDB)
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        sqlstr1 = "SELECT rate from termrider178 where age = ?"
        sqlstr1 = sqlstr1 & " and accumulationperiod = ? and premterm = ?"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@age", rateAge)
        cmd.Parameters.AddWithValue("@accumulationperiod", AP)
        cmd.Parameters.AddWithValue("@premterm", ppt)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TRrate = CDbl(sqlReader("rate"))
        Else
            TRrate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub
    ''' <summary>
    ''' Raises a local age below 20 to 20 and joins it into the SQL, as FindTermRiderRate does.
    ''' Unlike that method, the premium term is bound from ppt rather than fixed at 100.
    ''' </summary>
    Private Sub FindTermRiderRateSPLP(ByVal rateAge, ByVal Polterm, ByVal ppt)
        Dim Rage As Integer = 0
        Rage = rateAge

        If Rage < 20 Then Rage = 20
        Dim cmd As OleDbCommand
        Dim dbConnection As OleDbConnection
        Dim sqlReader As OleDbDataReader
        Dim sqlstr1 As String

        dbConnection = New OleDbConnection(u.strConnXLDB)
        sqlstr1 = "SELECT rate from ridersratenew where age =" & Rage
        sqlstr1 = sqlstr1 & " and term = ? and premterm = ? and ridercode = 1"

        cmd = New OleDbCommand(sqlstr1, dbConnection)
        cmd.Parameters.AddWithValue("@term", Polterm)
        cmd.Parameters.AddWithValue("@premterm", ppt)

        If dbConnection.State = ConnectionState.Closed Then
            dbConnection.Open()
        End If

        sqlReader = cmd.ExecuteReader

        sqlReader.Read()
        If sqlReader.HasRows Then
            TRrate = CDbl(sqlReader("rate"))
        Else
            TRrate = 0
        End If

        cmd.Dispose()
        cmd = Nothing
        dbConnection.Close()
        dbConnection.Dispose()
        dbConnection = Nothing
    End Sub


    ''' <summary>
    ''' Expects DOB with the day in characters 1–2, the month in 4–5 and the year in 7–10.
    ''' Characters 3 and 6 are not examined. Each check shows a message box captioned with
    ''' u.strCompany and returns at the first failure.
    ''' </summary>
    Private Sub CheckDOB_H()
        '-------------------------------------------------------------------------------
        ' Validate the Entered in DOB Field.
        If Not (IsNumeric(Mid(DOB, 1, 2))) Then
            MsgBox("Incorrect Date :" & DOB, MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        If Not (IsNumeric(Mid(DOB, 4, 2))) Then
            MsgBox("Incorrect Date" & DOB, MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        ' Mid returns fewer characters, or an empty string, when DOB is short. An empty string is
        ' not numeric, so a DOB of six characters or fewer fails here.
        If Not (IsNumeric(Mid(DOB, 7, 4))) Then
            MsgBox("Incorrect Date: " & DOB, MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        ' The day only has to lie from 1 to 31, whatever the month. For example, day "00" gives
        ' Val 0 and fails. VB's And evaluates both sides, which is harmless here because Val does
        ' not throw.
        If Not (Val(Mid(DOB, 1, 2)) > 0 And Val(Mid(DOB, 1, 2)) < 32) Then
            MsgBox("Incorrect Date", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        ' The month must lie from 1 to 12. The year passes with any numeric characters found at
        ' position 7 onward.
        If Not (Val(Mid(DOB, 4, 2)) > 0 And Val(Mid(DOB, 4, 2)) < 13) Then
            MsgBox("Incorrect date", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        ' Only reached when every check passes. This method never sets validBit to False, so on
        ' failure the field keeps whatever value it had before the call.
        validBit = True
    End Sub

End Class
