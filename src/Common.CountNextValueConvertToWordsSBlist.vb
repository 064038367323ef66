' Provides three independent shared helpers on the partial Common class. CountNextValue builds the
' next sequential code for a master table by reading its highest numeric suffix through OLE DB.
' ConvertToWords spells the whole part of an amount in words, grouping it by hundred, thousand,
' lacs and crores. SBlist expands one policy into dated payout rows on a grid, keeping a running
' row count in a ByRef total. None of the three calls another or keeps state between calls; SBlist
' reads dates as text with the day in characters 1–2, the month in 4–5 and the year in 7–10.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class Common
#Region "Common Function"

    ''' <summary>
    ''' Picks a code column and two-letter prefix from the table name, then asks the database for
    ''' the row count and the largest number after the prefix, and returns the prefix joined to the
    ''' next number.
    ''' </summary>
    Public Shared Function CountNextValue(ByVal tblName As String) As String
        Dim Field As String = ""
        Dim CusCode As String = ""
        ' A table name not listed here leaves Field and CusCode empty. NewCustomarMaster and
        ' NewPolicyMaster share the CusCode column and the CU prefix, but each counts only its own
        ' table.
        If tblName = "NewCompanyMaster" Then Field = "ComCode" : CusCode = "CO"
        If tblName = "NewFamilyMaster" Then Field = "FamilyCode" : CusCode = "FA"
        If tblName = "NewCotationMaster" Then Field = "CotID" : CusCode = "CT"
        If tblName = "NewClientMaster" Then Field = "ClCode" : CusCode = "CL"
        If tblName = "NewCustomarMaster" Then Field = "CusCode" : CusCode = "CU"
        If tblName = "NewSubAgentMaster" Then Field = "SACode" : CusCode = "SA"
        If tblName = "NewPolicyMaster" Then Field = "CusCode" : CusCode = "CU"
        If tblName = "NewProposalMaster" Then Field = "PRCode" : CusCode = "PR"
        If tblName = "NewDOProfileMaster" Then Field = "DCode" : CusCode = "DO"
        If tblName = "NewAspirantAgency" Then Field = "AACode" : CusCode = "AA"
        If tblName = "NewPerfectClient" Then Field = "PCCode" : CusCode = "PC"
        If tblName = "NewQuotations" Then Field = "QTCode" : CusCode = "QT"
        Dim NextCount As Integer = 0
        Dim OleDbConn As New OleDbConnection(Common.strConnAgent)
        Dim cmdAgen As OleDbCommand = Nothing
        Dim drAgen As OleDbDataReader = Nothing
        Try
        If OleDbConn.State = ConnectionState.Closed Then OleDbConn.Open()
        ' Mid(field,3,8) skips the two prefix letters and val turns up to eight following
        ' characters into a number, so Max gives the highest numeric part already stored.
        cmdAgen = New OleDbCommand("select count(*), Max(val(Mid(" & Field & ",3,8))) from  " & tblName, OleDbConn)
        drAgen = cmdAgen.ExecuteReader
        If drAgen.Read Then
            If drAgen.HasRows Then
                Dim CountExist As Integer = CInt("" & drAgen(0))
                ' An empty table starts numbering at 1. Otherwise the next number is the maximum
                ' plus one, so codes CO1 to CO41 give CO42, and a gap such as a deleted CO7 is not
                ' reused.
                If CountExist = 0 Then
                    NextCount = 1
                Else
                    NextCount = CDbl("" & drAgen(1)) + 1
                End If
            End If
        End If
        Finally
            ' Runs whether or not the query throws, closing the reader before disposing the
            ' command and connection; any exception still reaches the caller.
            If drAgen IsNot Nothing Then drAgen.Close()
            drAgen = Nothing
            If cmdAgen IsNot Nothing Then cmdAgen.Dispose()
            cmdAgen = Nothing
            OleDbConn.Close()
            OleDbConn.Dispose()
            OleDbConn = Nothing
        End Try
        ' The number is appended without zero padding, for example "QT" & 7 gives "QT7".
        Return CusCode & NextCount
    End Function

    ''' <summary>
    ''' Walks the digits from right to left, prepending words so the text ends up in reading order.
    ''' Places follow Indian grouping, and digits past the ninth place from the right produce no
    ''' words. Any fraction is dropped, and AppendOnly adds " only".
    ''' </summary>
    Public Shared Function ConvertToWords(ByVal amt As Double, Optional ByVal AppendOnly As Boolean = True) As String
        Dim FoundCheck As Boolean = False
        Try
            ' Places are counted back from the last character of this text. Fix drops any
            ' fractional part, so that character is the units digit.
            Dim x As String = Trim(Fix(amt))
            Dim y As Long
            Dim strAmount As String
            Dim intAmountLen As Long = Len(x)
            Dim intCounter As Long

            strAmount = ""

            ' i is the place of the current digit counted from the right: 1 units, 2 tens, 3
            ' hundreds, 4 thousands, 6 lacs, 8 crores.
            Dim i As Long = 0
            Dim intDigit As Long
            For intCounter = intAmountLen To 1 Step -1

                intDigit = Val(Mid(x, intCounter, 1))

                i = i + 1

                Select Case i

                    ' These places speak a single digit. Scale words go in before the digit's word
                    ' because the string is built backwards.
                    Case 1, 3, 4, 6, 8
                        If i = 3 Then
                            If intDigit <> 0 Then
                                strAmount = "Hundred " & strAmount
                            End If
                        ElseIf i = 4 Then
                            ' Right(x,5) holds the ten-thousands and thousands digits when x has
                            ' at least five characters, so "Thousand" is skipped only when both
                            ' are zero, as in 100500.
                            If Val(Left(Right(x, 5), 2)) <> 0 Then
                                strAmount = "Thousand " & strAmount
                            End If

                            ' A 1 in the next higher place means that place will say a teen word
                            ' covering this digit too, so this digit is silenced. With exactly
                            ' four digits that leftmost character is this digit itself, hence the
                            ' length test.
                            If Val(Left(Right(x, 5), 1)) = 1 And intAmountLen <> 4 Then
                                intDigit = 0
                            End If
                        ElseIf i = 6 Then
                            If Val(Left(Right(x, 7), 2)) <> 0 Then
                                strAmount = "Lacs " & strAmount
                            End If
                            If Val(Left(Right(x, 7), 1)) = 1 And intAmountLen <> 6 Then
                                intDigit = 0
                            End If
                        ElseIf i = 8 Then
                            If Val(Left(Right(x, 9), 2)) <> 0 Then
                                strAmount = "Crores " & strAmount
                            End If

                            If Val(Left(Right(x, 9), 1)) = 1 And intAmountLen <> 8 Then
                                intDigit = 0
                            End If
                        Else
                            ' Last two digits 10 to 19 are spoken as one teen word at place 2, so
                            ' the units digit is silenced; 15 gives "Fifteen", not "Fifteen Five".
                            If i = 1 AndAlso intAmountLen > 1 And Val(Right(x, 2)) > 9 And Val(Right(x, 2)) < 20 Then
                                intDigit = 0
                            End If
                        End If

                        Select Case intDigit

                            Case 1 To 9

                                Select Case intDigit

                                    Case 1
                                        strAmount = "One " & strAmount

                                    Case 2
                                        strAmount = "Two " & strAmount

                                    Case 3
                                        strAmount = "Three " & strAmount

                                    Case 4
                                        strAmount = "Four " & strAmount

                                    Case 5
                                        strAmount = "Five " & strAmount

                                    Case 6
                                        strAmount = "Six " & strAmount

                                    Case 7
                                        strAmount = "Seven " & strAmount

                                    Case 8
                                        strAmount = "Eight " & strAmount

                                    Case 9
                                        strAmount = "Nine " & strAmount

                                End Select
                        End Select

                    ' Tens places. A digit of 2 to 9 gives a tens word, and a 1 combines with the
                    ' digit to its right into a teen word.
                    Case 2, 5, 7, 9

                        Select Case intDigit

                            Case 1 To 9

                                Select Case intDigit

                                    Case 1

                                        ' len-i+1 is this tens digit's position from the left, so
                                        ' Mid takes it and the digit after it. For x="12345" and
                                        ' i=5 this reads "12" and writes "Twelve".
                                        y = Val(Mid(x, intAmountLen - i + 1, 2))

                                        Select Case y

                                            Case 10 To 19

                                                Select Case y

                                                    Case 10
                                                        strAmount = "Ten " & strAmount

                                                    Case 11
                                                        strAmount = "Eleven " & strAmount

                                                    Case 12
                                                        strAmount = "Twelve " & strAmount

                                                    Case 13
                                                        strAmount = "Thirteen " & strAmount

                                                    Case 14
                                                        strAmount = "Fourteen " & strAmount

                                                    Case 15
                                                        strAmount = "Fifteen " & strAmount

                                                    Case 16
                                                        strAmount = "Sixteen " & strAmount

                                                    Case 17
                                                        strAmount = "Seventeen " & strAmount

                                                    Case 18
                                                        strAmount = "Eighteen " & strAmount

                                                    Case 19
                                                        strAmount = "Nineteen " & strAmount
                                                End Select

                                            Case Else

                                        End Select

                                        FoundCheck = True

                                    Case 2
                                        strAmount = "Twenty " & strAmount

                                    Case 3
                                        strAmount = "Thirty " & strAmount

                                    Case 4
                                        strAmount = "Forty " & strAmount

                                    Case 5
                                        strAmount = "Fifty " & strAmount

                                    Case 6
                                        strAmount = "Sixty " & strAmount

                                    Case 7
                                        strAmount = "Seventy " & strAmount

                                    Case 8
                                        strAmount = "Eighty " & strAmount

                                    Case 9
                                        strAmount = "Ninety " & strAmount

                                End Select

                                If FoundCheck = True Then
                                    Exit Select
                                End If

                        End Select

                End Select

                ' Cleared for every digit so a teen at one place has no effect on the next.
                FoundCheck = False

            Next intCounter

            ' Trace of 12345: Five, Forty, Three Hundred, Thousand with its digit silenced, then
            ' Twelve, giving "Twelve Thousand Three Hundred Forty Five only". An amount below 1
            ' returns " only".
            ConvertToWords = Trim(strAmount) & IIf(AppendOnly = True, " only", "")

        Catch ex As Exception
            ' Any exception during conversion yields an empty string instead of propagating.
            ConvertToWords = ""

        End Try

    End Function

    ''' <summary>
    ''' Chooses year offsets and sum-assured fractions by Plan (and sometimes Term). For each offset
    ''' whose date falls in the from/to range, adds a grid row and increments TotalPol.
    ''' </summary>
    Public Shared Sub SBlist(ByVal CusName As String, ByVal PolNo As String, ByVal DOC As String, ByVal FUP As String, ByVal SA As String, ByVal Plan As String, ByVal Term As String,
                             ByVal PPT As String, ByVal Mobile As String, ByVal Agency As String, ByVal fromDate As String, ByVal ToDate As String,
                             ByVal polcode As String, ByRef TotalPol As Integer, ByRef GV As DataGridView)
        Dim TotalPolicy As Integer = TotalPol

        Dim CusDOC As String = ""
        Dim SbAmt As String = ""
        Dim CusNname As String = CusName
        Dim PolNum As String = PolNo
        Dim DOCdate As String = DOC
        Dim FupDate As String = FUP
        Dim SumAsure As String = SA
        ' Built before the plan rules run, so plan 103 changing Term below does not alter the
        ' shown plan.term.ppt text.
        Dim PlanTermPPT As String = Plan & "." & Term & "." & PPT

        Dim MobileNo As String = Mobile
        Dim Agen As String = Agency
        Dim SBDOC As String = ""
        Dim lngSBAmt As Double = 0
        ' DOC must have a four-digit year at characters 7 to 10, or CInt throws here.
        Dim SBYear As Integer = CInt(Mid(DOC, 7, 4))
        Dim intSBYear As Integer = 0
        Dim YrAdd() As Integer = New Integer() {}
        Dim SbPers() As Double = New Double() {}
        ' The first true case wins. And binds tighter than Or, so the first case requires Term 20
        ' only for plan 192, while plan 192 with Term 15 reaches the 74 case.
        Select Case True
            Case Plan = "820" Or Plan = "75" Or Plan = "125" Or Plan = "128" Or Plan = "156" Or Plan = "160" Or Plan = "192" And Term = "20"
                YrAdd = New Integer() {5, 10, 15} : SbPers = New Double() {0.2, 0.2, 0.2}
            Case Plan = "821" Or Plan = "93" Or Plan = "126" Or Plan = "157"
                YrAdd = New Integer() {5, 10, 15, 20} : SbPers = New Double() {0.15, 0.15, 0.15, 0.15}
            Case Plan = "124" Or Plan = "155"
                YrAdd = New Integer() {5, 10} : SbPers = New Double() {0.25, 0.25}
            Case Plan = "123" Or Plan = "154"
                YrAdd = New Integer() {4, 8} : SbPers = New Double() {0.2, 0.2}
            Case Plan = "816" And Term = "9" Or Plan = "175" And Term = "9"
                YrAdd = New Integer() {3, 6} : SbPers = New Double() {0.15, 0.15}
            Case Plan = "816" And Term = "12" Or Plan = "175" And Term = "12"
                YrAdd = New Integer() {3, 6, 9} : SbPers = New Double() {0.15, 0.15, 0.15}
            Case Plan = "816" And Term = "15" Or Plan = "175" And Term = "15"
                YrAdd = New Integer() {3, 6, 9, 12} : SbPers = New Double() {0.15, 0.15, 0.15, 0.15}
            Case Plan = "73"
                YrAdd = New Integer() {4, 8} : SbPers = New Double() {0.25, 0.25}
            Case Plan = "74" Or Plan = "192" And Term = "15"
                YrAdd = New Integer() {5, 10} : SbPers = New Double() {0.2, 0.2}
            Case Plan = "76"
                YrAdd = New Integer() {10, 15, 20} : SbPers = New Double() {0.2, 0.2, 0.2}
            Case Plan = "106"
                YrAdd = New Integer() {4, 8, 12} : SbPers = New Double() {0.3, 0.3, 0.4}
            Case Plan = "107"
                YrAdd = New Integer() {4, 8, 12, 15} : SbPers = New Double() {0.25, 0.25, 0.25, 0.25}
            Case Plan = "108"
                YrAdd = New Integer() {4, 8, 12, 15, 18} : SbPers = New Double() {0.2, 0.2, 0.2, 0.2, 0.2}
            Case Plan = "113"
                YrAdd = New Integer() {18, 20, 22, 24} : SbPers = New Double() {0.2, 0.2, 0.3, 0.3}
            Case Plan = "174"
                YrAdd = New Integer() {4, 8, 12, 16} : SbPers = New Double() {0.15, 0.15, 0.15, 0.1}
            Case Plan = "179" And Term = "12"
                YrAdd = New Integer() {4, 8} : SbPers = New Double() {0.15, 0.15}
            Case Plan = "179" And Term = "16"
                YrAdd = New Integer() {4, 8, 12} : SbPers = New Double() {0.15, 0.15, 0.15}
            Case Plan = "179" And Term = "20"
                YrAdd = New Integer() {4, 8, 12, 16} : SbPers = New Double() {0.1, 0.1, 0.1, 0.1}
            Case Plan = "196"
                YrAdd = New Integer() {3, 6, 9} : SbPers = New Double() {0.1, 0.2, 0.3}
            Case Plan = "103"
                ' Offsets become three, two and one years before the original term: Term "20"
                ' becomes 16, giving offsets 17, 18 and 19.
                Term = CInt(Term) - 4
                YrAdd = New Integer() {CInt(Term) + 1, CInt(Term) + 2, CInt(Term) + 3} : SbPers = New Double() {0.25, 0.25, 0.25}
            ' An unmatched plan leaves both arrays empty, so the loop adds no rows and TotalPol
            ' comes back unchanged.
            Case Else

        End Select

        Dim Dt As New DataTable
        ' The same table is handed to CusDetail once and then read by CusDetailsFull for each row
        ' added.
        CusDetail(Dt)
        For i As Integer = 0 To YrAdd.Length - 1
            intSBYear = YrAdd(i)
            lngSBAmt = SbPers(i)
            ' Recomputed from DOC on every pass, so each offset counts from the commencement year
            ' rather than adding to the previous one.
            SBYear = CInt(Mid(DOC, 7, 4))
            SBYear = SBYear + intSBYear
            ' The candidate date keeps DOC's day and month with the shifted year; for DOC
            ' "15/03/2010" and offset 5 it is "15/03/2015".
            If Common.FromToDate(fromDate, ToDate, Mid(DOC, 1, 6) & SBYear) = True Then
                CusDOC = Mid(DOC, 1, 6) & SBYear
                ' Reorders the same date to year, month, day, "20150315" for that example, so the
                ' text sorts in date order.
                SBDOC = SBYear & Mid(DOC, 4, 2) & Mid(DOC, 1, 2)
                ' SumAsure and the fraction multiply after implicit numeric conversion: "100000"
                ' at 0.2 gives "20000".
                SbAmt = (SumAsure * lngSBAmt)
                Dim EditDetail() As String = CusDetailsFull(Dt, polcode)
                ' Element 6 of the looked-up detail replaces the mobile number passed in, for this
                ' row and later ones.
                MobileNo = EditDetail(6)
                TotalPolicy = TotalPolicy + 1
                GV.Rows.Add(CusDOC, CusNname, PolNum, DOCdate, FupDate, SumAsure, PlanTermPPT, SbAmt, MobileNo, Agen, SBDOC)
            End If
        Next
        ' Writes the count back through the ByRef parameter so the caller can accumulate it over
        ' many policies.
        TotalPol = TotalPolicy

    End Sub
#End Region

End Class
