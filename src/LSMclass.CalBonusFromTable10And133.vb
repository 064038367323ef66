' Looks up bonus rates in an OleDb database for a policy's start year and for a second year, and
' turns the difference between them into a vested bonus. It also computes an entry age and an
' anniversary date used by the bonus lookups. Each Sub writes its result into shared fields of
' LSMclass rather than returning it. Dates are read by position: the start date as dd/mm/yyyy and
' the second date as mm/yyyy. The mm/yyyy shape is what CalFUPforBonusCalculation writes to
' FUPforBonusCal, so its output can be passed to either bonus routine as xfup.
#Region "Imports"
Imports mdl = Perfect_Agent_Plus.Module8.u
Imports System.Data.OleDb
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Management
Imports System.Security.Permissions
#End Region
Partial Public Class LSMclass

    ''' <summary>
    ''' Reads rates from bonusrates10, matching year and commmonth, and requiring xppt to fall
    ''' between apfr and apto. VestedBonus = xsa / 1000 × (start-year rate − second-year rate). For
    ''' example, xsa 100000 with rates 500 and 200 gives 100 × 300 = 30000, stored as a string.
    ''' </summary>
    Public Shared Sub CalBonusFromTable10(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)

        Dim xCon As New Data.OleDb.OleDbConnection(mdl.strConnXLDB)
        Dim xSQL, vWhereClause As String
        Dim myReader As Data.OleDb.OleDbDataReader

        xSQL = "select BonusAmount from bonusrates10 where "
        ' Mid(xDOC, 7, 4) takes the yyyy of a dd/mm/yyyy date, so "15/06/2010" gives 2010. The
        ' year is joined into the SQL text, while the other values go in as parameters.
        xSQL = xSQL & "( Commyear=" & (Val(Mid(xDOC, 7, 4))) & ") and ("
        xSQL = xSQL & " commmonth =" & "?" & ") and ("
        xSQL = xSQL & " apfr <=" & "?" & " and "
        xSQL = xSQL & " apto >=" & "?" & ")"

        If xCon.State = ConnectionState.Closed Then xCon.Open()
        Dim firstCmd As New Data.OleDb.OleDbCommand(xSQL, xCon)
        ' OleDb binds "?" placeholders by position, not by name. These three AddWithValue calls
        ' must stay in placeholder order: AorJ for commmonth, then xppt for apfr and xppt again
        ' for apto.
        firstCmd.Parameters.AddWithValue("?", AorJ & "")
        firstCmd.Parameters.AddWithValue("?", Val(xppt))
        firstCmd.Parameters.AddWithValue("?", Val(xppt))
        myReader = firstCmd.ExecuteReader
        ' Read moves onto the first row so the indexer below can read it; if several rows match,
        ' only the first is used.
        myReader.Read()
        ' When no row is found the start-year rate is taken as 0, as in the other bonus tables,
        ' so no earlier policy's bonus is left in the shared fields.
        If Not myReader.HasRows Then
            Dim compArray() As String = {"No Vested Bonus in Table Endowment Year =", Mid(xDOC, 7, 4), "", "",
                                         "-", xpolterm, "-", xppt, "", ""}
            myReader.Close()
            xCon.Close()
            VBonDOC = 0
        Else
            VBonDOC = myReader("bonusAmount")
        End If
        ' Reset so that, when the second lookup is skipped, nothing is subtracted and the whole
        ' start-year rate counts.
        VBonFUP = 0
        xCon.Close()

        ' Mid(xfup, 4, 4) reads the yyyy from an mm/yyyy string, and the second lookup runs only
        ' when that year is below 2012.
        If Val(Mid(xfup, 4, 4)) < 2012 Then

            xSQL = "select BonusAmount from  bonusrates10 where "
            xSQL = xSQL & "( Commyear=" & (Val(Mid(xfup, 4, 4))) & ") and ("
            xSQL = xSQL & " commmonth =" & "?" & ") and ("
            xSQL = xSQL & " apfr <=" & "?" & " and "
            xSQL = xSQL & " apto >=" & "?" & ")"

            If xCon.State = ConnectionState.Closed Then xCon.Open()

            Dim myCmd = New Data.OleDb.OleDbCommand(xSQL, xCon)
            myCmd.Parameters.AddWithValue("?", AorJ & "")
            myCmd.Parameters.AddWithValue("?", Val(xppt))
            myCmd.Parameters.AddWithValue("?", Val(xppt))
            myReader = myCmd.ExecuteReader
            myReader.Read()
            If Not myReader.HasRows Then
                Dim compArray() As String = {"No Vested Bonus in Table Endowment Year =", Mid(xfup, 4, 4), "", "",
                                         "-", xpolterm, "-", xppt, "", ""}
                myReader.Close()
                xCon.Close()
                VBonFUP = 0

            Else
                VBonFUP = myReader("bonusamount")
            End If

            myReader.Close()
            myReader = Nothing
            myCmd.Dispose()
            myCmd = Nothing
            xCon.Close()
        End If

        'code calculate bonus
        VestedBonus = ((xsa / 1000) * (VBonDOC - VBonFUP)).ToString
        xCon.Dispose()
        xCon = Nothing

    End Sub
    ''' <summary>
    ''' Runs the same two lookups and the same formula as CalBonusFromTable10, but against
    ''' bonusrates133. Here xpolterm is tested against poltermfrom and poltermto, in place of xppt.
    ''' </summary>
    Public Shared Sub CalBonusFromTable133(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)

        Dim xCon As New Data.OleDb.OleDbConnection(mdl.strConnXLDB)
        Dim xSQL, vWhereClause As String
        Dim myReader As Data.OleDb.OleDbDataReader

        xSQL = "select BonusAmount from bonusrates133 where "
        xSQL = xSQL & "( Commyear=" & (Val(Mid(xDOC, 7, 4))) & ") and ("
        xSQL = xSQL & " commmonth =" & "?" & ") "
        xSQL = xSQL & " and ("
        xSQL = xSQL & " poltermfrom <=" & "?" & ") and ("
        xSQL = xSQL & " poltermto >=" & "?" & ")"
        If xCon.State = ConnectionState.Closed Then xCon.Open()
        Dim firstCmd As New Data.OleDb.OleDbCommand(xSQL, xCon)
        ' Placeholder order again decides binding: AorJ goes to commmonth, then xpolterm goes to
        ' poltermfrom and to poltermto.
        firstCmd.Parameters.AddWithValue("?", AorJ & "")
        firstCmd.Parameters.AddWithValue("?", Val(xpolterm))
        firstCmd.Parameters.AddWithValue("?", Val(xpolterm))
        myReader = firstCmd.ExecuteReader
        myReader.Read()
        If Not myReader.HasRows Then
            Dim compArray() As String = {"No Vested Bonus in Table Endowment Year =", Mid(xDOC, 7, 4), "", "",
                                         "-", xpolterm, "-", xppt, "", ""}
            myReader.Close()
            xCon.Close()
            VBonDOC = 0
        Else
            VBonDOC = myReader("bonusAmount")
        End If
        VBonFUP = 0
        xCon.Close()

        If Val(Mid(xfup, 4, 4)) < 2012 Then

            xSQL = "select BonusAmount from  bonusrates133 where "
            xSQL = xSQL & "( Commyear=" & (Val(Mid(xfup, 4, 4))) & ") and ("
            xSQL = xSQL & " commmonth =" & "?" & ")"
            xSQL = xSQL & "  and ("
            xSQL = xSQL & " poltermfrom <=" & "?" & ") and ("
            xSQL = xSQL & " poltermto >=" & "?" & ")"

            If xCon.State = ConnectionState.Closed Then xCon.Open()

            Dim myCmd = New Data.OleDb.OleDbCommand(xSQL, xCon)
            myCmd.Parameters.AddWithValue("?", AorJ & "")
            myCmd.Parameters.AddWithValue("?", Val(xpolterm))
            myCmd.Parameters.AddWithValue("?", Val(xpolterm))
            myReader = myCmd.ExecuteReader
            myReader.Read()
            ' A DBNull value gives "" here, so an empty rate also counts as 0.
            If Not myReader.HasRows OrElse myReader("BONUSaMOUNT").ToString = "" Then
                Dim compArray() As String = {"No Vested Bonus in Table Endowment Year =", Mid(xfup, 4, 4), "", "",
                                         "-", xpolterm, "-", xppt, "", ""}
                myReader.Close()
                xCon.Close()
                VBonFUP = 0

            Else
                VBonFUP = myReader("bonusamount")
            End If

            myReader.Close()
            myReader = Nothing
            myCmd.Dispose()
            myCmd = Nothing
            xCon.Close()
        End If

        'code calculate bonus
        VestedBonus = ((xsa / 1000) * (VBonDOC - VBonFUP)).ToString
        xCon.Dispose()
        xCon = Nothing


    End Sub
    ''' <summary>
    ''' Computes age at the start date from the shared DOC and DOB day, month and year fields,
    ''' borrowing 30 days for a month and 12 months for a year. It then rounds up a year when the
    ''' age is over 18 and more than 5 months have passed. For example, start 10/03/2020 and birth
    ''' 15/08/1990 give days 40−15 = 25 with month 2, then months 14−8 = 6 with year 2019, then 29
    ''' years, rounded to 30.
    ''' </summary>
    Public Shared Sub CalEntryAge805()
        Dim iAge_year, iAge_month, iAge_day As Integer
        iAge_year = DOCyyyy805
        iAge_month = DOCmm805
        iAge_day = DOCdd805

        ''find day
        If iAge_day < DOBdd805 Then
            iAge_day = iAge_day + 30
            iAge_month = iAge_month - 1
        End If
        iAge_day = iAge_day - DOBdd805
        ''find month
        If iAge_month < DOBmm805 Then
            iAge_month = iAge_month + 12
            iAge_year = iAge_year - 1
        End If
        iAge_month = iAge_month - DOBmm805
        ''find year
        iAge_year = iAge_year - DOByyyy805
        ' At 18 or under the leftover months are dropped, so no rounding up happens in that range.
        If iAge_year > 18 Then
            If iAge_month > 5 Then iAge_year = iAge_year + 1
        End If
        EntryAge805 = iAge_year

    End Sub
    ''' <summary>
    ''' Steps the start date forward one year per pass, at most xPolTerm times, and stops at the
    ''' first anniversary later than today. The month and year of that anniversary, or of the last
    ''' one reached, go to FUPforBonusCal as mm/yyyy. For example, start 15/06/2010, term 20 and
    ''' today 01/03/2024 give "06/2024".
    ''' </summary>
    Public Shared Sub CalFUPforBonusCalculation(ByVal xPolTerm, ByVal xDOC)
        Dim iPoltermcount As Integer = 0, xCurrentDay As String = DateAndTime.Today.Day, xCurrentMonth As String = DateAndTime.Today.Month, xCurrentYear As String = DateAndTime.Today.Year
        Dim xDay, xMonth, xYear As String
        If Len(xCurrentDay) < 2 Then xCurrentDay = "0" & xCurrentDay
        If Len(xCurrentMonth) < 2 Then xCurrentMonth = "0" & xCurrentMonth
        xDay = Mid(xDOC, 1, 2) : xMonth = Mid(xDOC, 4, 2) : xYear = Mid(xDOC, 7, 4)
        Do
            If iPoltermcount < xPolTerm Then
                iPoltermcount = iPoltermcount + 1
                ' Adding 12 and then subtracting 12 leaves the month unchanged and adds one to the
                ' year.
                xMonth = Val(xMonth) + 12
                If Val(xMonth) > 12 Then
                    xMonth = Val(xMonth) - 12
                    xYear = (Val(xYear) + 1)
                End If

                If Len(xDay) < 2 Then xDay = "0" & xDay
                If Len(xMonth) < 2 Then xMonth = "0" & xMonth
                ' Zero padding makes the yyyymmdd strings equal in length, so string order matches
                ' date order.
                If (xYear & xMonth & xDay) > (xCurrentYear & xCurrentMonth & xCurrentDay) Then
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        ' If xPolTerm is 0 or less, the loop exits at once and the start date's own month and year
        ' are returned.
        FUPforBonusCal = xMonth & "/" & xYear
    End Sub

End Class
