' Surrender value for a policy year is computed by reading a percentage factor from the
' PS_SurrValu9 table in SQLite and applying it both to a proportion of the sum assured and to the
' bonus built up so far. GetSSVAmount opens its own connection on DBConnection, reads the factor,
' derives the amounts, and adds a further amount from FabNormal. FabNormal is a pure lookup keyed
' on sum assured band and year and shares no state with the query. No state lives between calls,
' so the two methods can be called in any order.
Imports System.Data.SQLite
Partial Public Class X


    ''' <summary>
    ''' Returns Math.Round of surrender value plus reduced bonus plus the FabNormal amount, all
    ''' scaled by the single Factor read for Plan, PPT and Year; any database exception propagates
    ''' unchanged through the Catch/Throw.
    ''' </summary>
    Public Shared Function GetSSVAmount(Plan As Integer, Term As Integer, PPT As Integer, Mode As String, SA As Integer, Premium As Double, BonusRate As Integer, Year As Integer) As Double
        Dim Factor As String = ""
        Try
            ' The row is matched on plan, premium paying term and duration, with duration taken
            ' from the Year argument, so the factor changes year by year for the same policy.
            Dim query As String = "Select Factor  FROM PS_SurrValu9 where PlanNumb =@PlanNumb And PPT =@PPT And Duration =@Duration"
            Dim reader As SQLiteDataReader

            Dim SlNo As Integer = 0
            Using SqlConnectionObj As SQLiteConnection = New SQLiteConnection(DBConnection)
            SqlConnectionObj.Open()
            Using command As SQLiteCommand = SqlConnectionObj.CreateCommand
            command.CommandText = query
            ' PlanNumb is bound as a string while PPT and Duration are bound as integers, so the
            ' comparison against PlanNumb is made on the text form of Plan.
            command.Parameters.AddWithValue("@PlanNumb", Convert.ToString(Plan))
            command.Parameters.AddWithValue("@PPT", PPT)
            command.Parameters.AddWithValue("@Duration", Year)
            reader = command.ExecuteReader()
            Using reader
            ' When several rows match, each read overwrites Factor, so the last row returned wins;
            ' when none match, Factor stays as the empty string set above.
            While reader.Read()
                Factor = AllCal.GetVal(reader, 0)
            End While
            End Using
            End Using
            ' Any failure while opening or reading is passed on to the caller instead of
            ' producing a value.
            SqlConnectionObj.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

        If (Factor.Equals("")) Then Factor = "0"
        ' With two Integer operands, / is floating division, so Year 25 and PPT 20 give 1.25, not
        ' 1; Year 10 and PPT 20 give 0.5.
        Dim PremiumYear = Year / PPT
        ' Because PremiumYear passes 1 once Year exceeds PPT, Premium3 can be larger than SA; with
        ' SA 100000 and PremiumYear 1.25 it is 125000.
        Dim Premium3 = PremiumYear * SA
        ' Only the premium-based part is cleared for years 1 and 2; bonus and the FabNormal amount
        ' are still worked out and added for those years.
        If (Year < 3) Then Premium3 = 0
        ' Factor is a percentage, so Premium3 125000 with Factor 30 gives 37500.
        Dim SurrenderValue = Premium3 * (Convert.ToDouble(Factor) / 100)

        Dim BasicBonus1 = BonusRate
        ' \ is integer division, so BonusRate 45 gives 22 before Math.Floor, which leaves that
        ' whole number unchanged.
        Dim BasicBonus2 = Math.Floor(BonusRate \ 2)
        Dim Bonus1 As Double = 0
        Dim Bonus2 As Double = 0
        ' Only after the paying term, and only for plans 845 and 945, is the bonus split into a
        ' full-rate part for the PPT years and a half-rate part for the years beyond it.
        If (Year > PPT) Then
            Select Case Plan
                Case 845, 945
                    Bonus1 = BasicBonus1 * (SA \ 1000) * PPT
                    Bonus2 = BasicBonus2 * (SA \ 1000) * (Year - PPT)
                Case Else
                    ' Other plans keep the full rate for every year even past the paying term, so
                    ' the same inputs give 45 * 100 * 25 = 112500 and Bonus2 stays zero.
                    Bonus1 = BasicBonus1 * (SA \ 1000) * Year
            End Select
        Else
            ' Within the paying term every plan uses the full rate for all years so far.
            Bonus1 = BasicBonus1 * (SA \ 1000) * Year
        End If
        Dim BonusSum As Double = Bonus1 + Bonus2
        ' The bonus is reduced by the same Factor as the premium part; BonusSum 101000 at Factor
        ' 30 gives 30300.
        Dim RedBonus = BonusSum * (Convert.ToDouble(Factor) / 100)
        Dim TotSurBonus = SurrenderValue + RedBonus
        Dim FabNo = X.FabNormal(SA, Year)
        ' The FabNormal value is per thousand of sum assured, with any remainder below 1000
        ' dropped; SA 100000 and value 330 give 33000.
        Dim FabAmt = FabNo * (SA \ 1000)
        ' Math.Round with no mode rounds a half to the nearest even number; the example traces to
        ' 37500 + 30300 + 33000 = 100800.
        Return Math.Round(TotSurBonus + FabAmt)

    End Function

    ''' <summary>
    ''' Returns a per-thousand amount looked up by sum assured band and year; the bands do not
    ''' overlap and each block tests a single year value, so at most one assignment runs and the
    ''' blocks can be read in any order.
    ''' </summary>
    Shared Function FabNormal(ByVal Amount As Integer, ByVal y As Integer) As Integer
        Dim Result As Integer = 0

        ' The four bands are 0 to 25000, 25001 to 50000, 50001 to 199999 and 200000 to 999999999;
        ' within each year the value never falls as Amount moves to a higher band, and years 15
        ' and 16 give 0 to both lower bands.
        If (Amount >= 0 And Amount <= 25000) And y = 15 Then
            Result = 0
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 15 Then
            Result = 0
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 15 Then
            Result = 10
        End If
        ' Amount above 999999999 or below 0 matches no band in any year, so Result stays 0.
        If (Amount >= 200000 And Amount <= 999999999) And y = 15 Then
            Result = 20
        End If
        '2

        If (Amount >= 0 And Amount <= 25000) And y = 16 Then
            Result = 0
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 16 Then
            Result = 0
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 16 Then
            Result = 15
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 16 Then
            Result = 25
        End If
        '3

        If (Amount >= 0 And Amount <= 25000) And y = 17 Then
            Result = 0
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 17 Then
            Result = 10
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 17 Then
            Result = 20
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 17 Then
            Result = 30
        End If
        '4
        If (Amount >= 0 And Amount <= 25000) And y = 18 Then
            ' Year 18 is the first year with a nonzero value for the lowest band; earlier years
            ' give it 0.
            Result = 10
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 18 Then
            Result = 15
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 18 Then
            Result = 25
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 18 Then
            Result = 35
        End If
        '5
        If (Amount >= 0 And Amount <= 25000) And y = 19 Then
            Result = 15
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 19 Then
            Result = 20
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 19 Then
            Result = 30
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 19 Then
            Result = 50
        End If
        '6
        If (Amount >= 0 And Amount <= 25000) And y = 20 Then
            Result = 20
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 20 Then
            Result = 25
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 20 Then
            Result = 40
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 20 Then
            Result = 70
        End If
        '7
        If (Amount >= 0 And Amount <= 25000) And y = 21 Then
            Result = 25
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 21 Then
            Result = 30
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 21 Then
            Result = 50
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 21 Then
            Result = 100
        End If
        '8
        If (Amount >= 0 And Amount <= 25000) And y = 22 Then
            Result = 30
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 22 Then
            Result = 50
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 22 Then
            Result = 80
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 22 Then
            Result = 150
        End If
        '9
        If (Amount >= 0 And Amount <= 25000) And y = 23 Then
            Result = 35
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 23 Then
            Result = 100
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 23 Then
            Result = 150
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 23 Then
            Result = 250
        End If
        '10
        If (Amount >= 0 And Amount <= 25000) And y = 24 Then
            Result = 70
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 24 Then
            Result = 150
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 24 Then
            Result = 230
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 24 Then
            Result = 350
        End If
        '11
        If (Amount >= 0 And Amount <= 25000) And y = 25 Then
            ' Year 25 marks a jump for the lowest band from 70 to 170, after which it rises by 100
            ' a year up to year 30.
            Result = 170
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 25 Then
            Result = 250
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 25 Then
            Result = 330
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 25 Then
            Result = 450
        End If
        '12
        If (Amount >= 0 And Amount <= 25000) And y = 26 Then
            Result = 270
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 26 Then
            Result = 350
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 26 Then
            Result = 430
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 26 Then
            Result = 550
        End If
        '13
        If (Amount >= 0 And Amount <= 25000) And y = 27 Then
            Result = 370
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 27 Then
            Result = 450
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 27 Then
            Result = 540
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 27 Then
            Result = 670
        End If
        '14
        If (Amount >= 0 And Amount <= 25000) And y = 28 Then
            Result = 470
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 28 Then
            Result = 550
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 28 Then
            Result = 650
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 28 Then
            Result = 790
        End If
        '15
        If (Amount >= 0 And Amount <= 25000) And y = 29 Then
            Result = 570
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 29 Then
            Result = 650
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 29 Then
            Result = 760
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 29 Then
            Result = 910
        End If
        '16
        If (Amount >= 0 And Amount <= 25000) And y = 30 Then
            Result = 670
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 30 Then
            Result = 750
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 30 Then
            Result = 900
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 30 Then
            Result = 1100
        End If
        '17
        If (Amount >= 0 And Amount <= 25000) And y = 31 Then
            Result = 800
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 31 Then
            Result = 900
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 31 Then
            Result = 1100
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 31 Then
            Result = 1300
        End If
        '18
        If (Amount >= 0 And Amount <= 25000) And y = 32 Then
            Result = 950
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 32 Then
            Result = 1050
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 32 Then
            Result = 1300
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 32 Then
            Result = 1550
        End If
        '19
        If (Amount >= 0 And Amount <= 25000) And y = 33 Then
            Result = 1100
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 33 Then
            Result = 1200
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 33 Then
            Result = 1550
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 33 Then
            Result = 1800
        End If
        '20
        If (Amount >= 0 And Amount <= 25000) And y = 34 Then
            Result = 1250
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 34 Then
            Result = 1350
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 34 Then
            Result = 1700
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 34 Then
            Result = 2050
        End If
        '21
        If (Amount >= 0 And Amount <= 25000) And y = 35 Then
            Result = 1400
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 35 Then
            Result = 1500
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 35 Then
            Result = 1850
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 35 Then
            Result = 2300
        End If
        '22
        If (Amount >= 0 And Amount <= 25000) And y = 36 Then
            Result = 1550
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 36 Then
            Result = 1650
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 36 Then
            Result = 2050
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 36 Then
            Result = 2550
        End If
        '23
        If (Amount >= 0 And Amount <= 25000) And y = 37 Then
            Result = 1700
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 37 Then
            Result = 1800
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 37 Then
            Result = 2250
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 37 Then
            Result = 2800
        End If
        '24
        If (Amount >= 0 And Amount <= 25000) And y = 38 Then
            Result = 1850
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 38 Then
            Result = 1950
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 38 Then
            Result = 2500
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 38 Then
            Result = 3050
        End If
        '25
        If (Amount >= 0 And Amount <= 25000) And y = 39 Then
            Result = 2000
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 39 Then
            Result = 2100
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 39 Then
            Result = 2750
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 39 Then
            Result = 3300
        End If
        '26
        If (Amount >= 0 And Amount <= 25000) And y = 40 Then
            Result = 2150
        End If
        If (Amount >= 25001 And Amount <= 50000) And y = 40 Then
            Result = 2500
        End If
        If (Amount >= 50001 And Amount <= 199999) And y = 40 Then
            Result = 3000
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y = 40 Then
            Result = 3550
        End If
        '27
        If (Amount >= 0 And Amount <= 25000) And y > 40 Then
            Result = 2150
        End If
        If (Amount >= 25001 And Amount <= 50000) And y > 40 Then
            Result = 2500
        End If
        If (Amount >= 50001 And Amount <= 199999) And y > 40 Then
            Result = 3000
        End If
        If (Amount >= 200000 And Amount <= 999999999) And y > 40 Then
            Result = 3550
        End If
        ' Years below 15 match no block and return 0, which GetSSVAmount then multiplies to a zero
        ' FabAmt.
        Return Result
    End Function

End Class
