' Shared helpers on Common for encoding digit strings, reading single configuration rows from the
' agent database, loading customer details and classifying policies by their premium dates.
' DateIncrept/DateDecrept and PhoneIncrept/PhoneDecrept are inverse pairs: a string made by one is
' restored by the other, because the key digit stays in clear at the end. Every database helper
' opens its own OleDbConnection on the shared strConnAgent. CusDetail loads the customer table and
' CusDetailsFull then picks one policy's row from it by column position. MultiduePol, LapsedPol
' and inforce compare the first unpaid premium date (FUP) against the maturity date (DOM) and a
' date window, using CheckDate, CDate and FromToDate.
Imports System.Data.OleDb
Imports System.Security
Imports System.Diagnostics.Process
Imports System.Security.Cryptography
Imports System.Management
Imports System.IO.Directory
Imports System.Data
Imports Perfect_Agent_Plus.sendmail
Imports System.Net.Mail
Partial Public Class Common
    ''' <summary>
    ''' Shifts each of the first four digits down by the key digit in the fifth position, modulo 10,
    ''' and appends the key unchanged. Example: "20245" has key 5, so 2→7, 0→5, 2→7 and 4→9, giving
    ''' "75795". Input must be digits only: a non-digit gives InStr 0, and Mid then raises an
    ''' exception. With a non-digit key, w stays "0123456789" and the digits pass through unchanged.
    ''' </summary>
    Public Shared Function DateIncrept(ByVal a As String)
        Dim b As String
        Dim i As Integer
        Dim ii As Integer
        Dim sy As String
        Dim svar As String
        Dim Spass As String
        Dim sw As String
        Dim w As String
        b = a
        sy = Mid(b, 1, 4)
        sw = Mid(b, 5, 1)
        svar = ""
        ii = 0
        Spass = "0123456789"
        w = "0123456789"
        ' w is "0123456789" rotated to start at the key digit, so position p in w holds (p-1+key)
        ' mod 10.
        If sw = "0" Then w = "0123456789"
        If sw = "1" Then w = "1234567890"
        If sw = "2" Then w = "2345678901"
        If sw = "3" Then w = "3456789012"
        If sw = "4" Then w = "4567890123"
        If sw = "5" Then w = "5678901234"
        If sw = "6" Then w = "6789012345"
        If sw = "7" Then w = "7890123456"
        If sw = "8" Then w = "8901234567"
        If sw = "9" Then w = "9012345678"

        For i = 0 To Len(sy) - 1
            ii = ii + 1
            Dim sin As String
            ' The position of the digit in w, read back from the plain digit string, gives (digit
            ' - key) mod 10.
            sin = Mid(Spass, InStr(w, Mid(sy, ii, 1)), 1)
            svar = svar & sin
        Next
        Return (svar) + sw
    End Function
    ''' <summary>
    ''' Inverse of DateIncrept: each digit is shifted up by the key. Example: "75795" gives 7→2,
    ''' 5→0, 7→2 and 9→4, so the result is "20245".
    ''' </summary>
    Public Shared Function DateDecrept(ByVal a As String)
        Dim b As String
        Dim i As Integer
        Dim ii As Integer
        Dim sy As String
        Dim svar As String
        Dim Spass As String
        Dim sw As String
        Dim w As String
        b = a
        sy = Mid(b, 1, 4)
        sw = Mid(b, 5, 1)
        svar = ""
        ii = 0
        Spass = "0123456789"
        w = "0123456789"
        If sw = "0" Then w = "0123456789"
        If sw = "1" Then w = "1234567890"
        If sw = "2" Then w = "2345678901"
        If sw = "3" Then w = "3456789012"
        If sw = "4" Then w = "4567890123"
        If sw = "5" Then w = "5678901234"
        If sw = "6" Then w = "6789012345"
        If sw = "7" Then w = "7890123456"
        If sw = "8" Then w = "8901234567"
        If sw = "9" Then w = "9012345678"

        For i = 0 To Len(sy) - 1
            ii = ii + 1
            Dim sin As String
            ' Reversing the lookup direction of DateIncrept undoes the shift: the digit's position
            ' in Spass, read from w, gives (digit + key) mod 10.
            sin = Mid(w, InStr(Spass, Mid(sy, ii, 1)), 1)
            svar = svar & sin

        Next
        Return (svar) + sw
    End Function

    ''' <summary>
    ''' Same digit shift as DateIncrept, but over nine digits, with the key in the tenth position.
    ''' Any characters after the tenth are dropped.
    ''' </summary>
    Public Shared Function PhoneIncrept(ByVal a As String)
        Dim b As String
        Dim i As Integer
        Dim ii As Integer
        Dim sy As String
        Dim svar As String
        Dim Spass As String
        Dim sw As String
        Dim w As String
        b = a
        sy = Mid(b, 1, 9)
        sw = Mid(b, 10, 1)
        svar = ""
        ii = 0
        Spass = "0123456789"
        w = "0123456789"
        If sw = "0" Then w = "0123456789"
        If sw = "1" Then w = "1234567890"
        If sw = "2" Then w = "2345678901"
        If sw = "3" Then w = "3456789012"
        If sw = "4" Then w = "4567890123"
        If sw = "5" Then w = "5678901234"
        If sw = "6" Then w = "6789012345"
        If sw = "7" Then w = "7890123456"
        If sw = "8" Then w = "8901234567"
        If sw = "9" Then w = "9012345678"

        For i = 0 To Len(sy) - 1
            ii = ii + 1
            Dim sin As String
            sin = Mid(Spass, InStr(w, Mid(sy, ii, 1)), 1)
            svar = svar & sin
        Next
        Return (svar) + sw
    End Function
    ''' <summary>
    ''' Inverse of PhoneIncrept: the first nine digits are shifted up by the tenth digit, and that
    ''' key is appended unchanged.
    ''' </summary>
    Public Shared Function PhoneDecrept(ByVal a As String)
        Dim b As String
        Dim i As Integer
        Dim ii As Integer
        Dim sy As String
        Dim svar As String
        Dim Spass As String
        Dim sw As String
        Dim w As String
        b = a
        sy = Mid(b, 1, 9)
        sw = Mid(b, 10, 1)
        svar = ""
        ii = 0
        Spass = "0123456789"
        w = "0123456789"
        If sw = "0" Then w = "0123456789"
        If sw = "1" Then w = "1234567890"
        If sw = "2" Then w = "2345678901"
        If sw = "3" Then w = "3456789012"
        If sw = "4" Then w = "4567890123"
        If sw = "5" Then w = "5678901234"
        If sw = "6" Then w = "6789012345"
        If sw = "7" Then w = "7890123456"
        If sw = "8" Then w = "8901234567"
        If sw = "9" Then w = "9012345678"

        For i = 0 To Len(sy) - 1
            ii = ii + 1
            Dim sin As String
            sin = Mid(w, InStr(Spass, Mid(sy, ii, 1)), 1)
            svar = svar & sin

        Next
        Return (svar) + sw
    End Function

    ''' <summary>
    ''' Returns the SL10 value of the last SLMaster row read, with dashes removed. When
    ''' CheckSLMASTER() is not 1 or the table has no rows, it returns the default of 25 zeros.
    ''' </summary>
    Public Shared Function OldUserCode() As String
        Dim DUser As String = "0000000000000000000000000"
        If CheckSLMASTER() = 1 Then
            Dim strJournal As String
            Dim journalConn As OleDbConnection
            Dim RecJournal As OleDbDataReader
            strJournal = "Select * from  SLMaster"
            journalConn = (New OleDbConnection(strConnAgent))
            Try
                If journalConn.State = ConnectionState.Closed Then journalConn.Open()
                RecJournal = New OleDbCommand(strJournal, journalConn).ExecuteReader()
                While RecJournal.Read()
                    ' Each row overwrites DUser, so with several rows only the last one counts.
                    DUser = Replace(Null(RecJournal("SL10")), "-", "")

                End While
            Finally
                If RecJournal IsNot Nothing Then RecJournal.Close()
                journalConn.Close()
            End Try
        End If
        Return (DUser)
    End Function
    ''' <summary>
    ''' Sets one column of the NewImageLocations row whose imgCode is IC1. The column name is
    ''' concatenated into the SQL text and only the value is bound as a parameter, so field must be
    ''' an existing column name.
    ''' </summary>
    Public Shared Sub ProposalUpdate(ByVal field As String, ByVal valuess As String)
        Dim strdelete As String = ""
        strdelete = "update NewImageLocations set " & field & "=? Where imgCode='IC1'"
        Dim conndelete As New OleDbConnection(strConnAgent)
        If conndelete.State = ConnectionState.Closed Then conndelete.Open()
        Dim cmdDelete As New OleDbCommand(strdelete, conndelete)
        ' OleDb binds parameters by position, so the "?" name is only a placeholder.
        cmdDelete.Parameters.AddWithValue("?", valuess)
        cmdDelete.ExecuteNonQuery()
        conndelete.Close()
        conndelete.Dispose()
        conndelete = Nothing
    End Sub
    ''' <summary>
    ''' Returns img1 to img10 of the IC1 row, in that order, as a ten-element array. If the row is
    ''' missing, every element is Nothing. With duplicate rows, the last one read wins.
    ''' </summary>
    Public Shared Function GetImage() As String()
        Dim Str() As String = Nothing
        Dim strYear As String
        strYear = "Select * from  NewImageLocations where imgCode='IC1'"

        Dim conyear As OleDbConnection
        conyear = New OleDbConnection(strConnAgent)
        Dim RecYear As OleDbDataReader
        If conyear.State = ConnectionState.Closed Then conyear.Open()
        RecYear = New OleDbCommand(strYear, conyear).ExecuteReader
        Dim Img1, Img2, Img3, Img4, Img5, Img6, Img7, Img8, Img9, Img10 As String
        While RecYear.Read()
            Img1 = Null((RecYear("img1")))
            Img2 = Null((RecYear("img2")))
            Img3 = Null((RecYear("img3")))
            Img4 = Null((RecYear("img4")))
            Img5 = Null((RecYear("img5")))
            Img6 = Null((RecYear("img6")))
            Img7 = Null((RecYear("img7")))
            Img8 = Null((RecYear("img8")))
            Img9 = Null((RecYear("img9")))
            Img10 = Null((RecYear("img10")))
        End While
        conyear.Close()
        Str = {Img1, Img2, Img3, Img4, Img5, Img6, Img7, Img8, Img9, Img10}
        Return Str
    End Function

    ''' <summary>
    ''' Returns the 14 fields of the PC1 client row in a fixed order that callers index by position:
    ''' name, address, state, mobile, phone, branch, division, licence date, AD code, user code, reg
    ''' code, match code, dealer code, password. Fields read as "NO" are blanked.
    ''' </summary>
    Public Shared Function OurCus() As String()
        Dim Str() As String = Nothing
        Dim strYear As String
        strYear = "Select * from  NewPerfectClient where PCCode='PC1'"

        Dim conyear As OleDbConnection
        conyear = New OleDbConnection(strConnAgent)
        Dim RecYear As OleDbDataReader
        If conyear.State = ConnectionState.Closed Then conyear.Open()
        RecYear = New OleDbCommand(strYear, conyear).ExecuteReader
        Dim PCName, PCAdd, PCSt, PCMob, PCPhone, PCBranch, PCDivision, PCLicenseDate, PCADCode, PCUserCode As String
        Dim PCRegCode, PCMatchCode, PCDealerCode, PCPassword As String
        While RecYear.Read()
            PCName = Null((RecYear("PCName")))
            PCAdd = Null((RecYear("PCAdd")))
            PCSt = Null((RecYear("PCSt")))
            PCMob = Null((RecYear("PCMob")))
            PCPhone = Null((RecYear("PCPhone")))
            PCBranch = Null((RecYear("PCBranch")))
            PCDivision = Null((RecYear("PCDivision")))
            PCLicenseDate = Null((RecYear("PCLicenseDate")))
            PCADCode = Null((RecYear("PCADCode")))
            PCUserCode = Null((RecYear("PCUserCode")))
            PCRegCode = Null((RecYear("PCRegCode")))
            PCMatchCode = Null((RecYear("PCMatchCode")))
            PCDealerCode = Null((RecYear("PCDealerCode")))
            PCPassword = Null((RecYear("PCPassword")))
        End While
        conyear.Close()
        ' The placeholder value "NO" becomes an empty string, so callers can test for emptiness
        ' only. If no row was read, the fields stay Nothing.
        If PCName = "NO" Then PCName = ""
        If PCAdd = "NO" Then PCAdd = ""
        If PCSt = "NO" Then PCSt = ""
        If PCMob = "NO" Then PCMob = ""
        If PCPhone = "NO" Then PCPhone = ""
        If PCBranch = "NO" Then PCBranch = ""
        If PCDivision = "NO" Then PCDivision = ""
        If PCLicenseDate = "NO" Then PCLicenseDate = ""
        If PCADCode = "NO" Then PCADCode = ""
        If PCUserCode = "NO" Then PCUserCode = ""
        If PCRegCode = "NO" Then PCRegCode = ""
        If PCMatchCode = "NO" Then PCMatchCode = ""
        If PCDealerCode = "NO" Then PCDealerCode = ""
        If PCPassword = "NO" Then PCPassword = ""
        Str = {PCName, PCAdd, PCSt, PCMob, PCPhone, PCBranch, PCDivision, PCLicenseDate, PCADCode, PCUserCode, PCRegCode, PCMatchCode, PCDealerCode, PCPassword}

        Return Str
    End Function
    ''' <summary>
    ''' Stripes the grid rows, starting with row 0: even indexes are Bisque and odd indexes are
    ''' Azure. Call it again after rows are added, because only the rows that exist now are
    ''' coloured.
    ''' </summary>
    Public Shared Sub GVSET(ByRef a As DataGridView)
        For i As Integer = 0 To a.Rows.Count - 1
            If i Mod 2 <> 0 Then
                a.Rows(i).DefaultCellStyle.BackColor = Color.Azure
            Else
                a.Rows(i).DefaultCellStyle.BackColor = Color.Bisque
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the policy code plus 19 customer columns from NewCustomarMaster into a new table
    ''' returned through b. DataAdapter.Fill opens and closes the connection itself. The column
    ''' order of the SELECT is the index order that CusDetailsFull relies on.
    ''' </summary>
    Public Shared Sub CusDetail(ByRef b As DataTable)
        Dim DBcon As OleDbConnection
        DBcon = New OleDbConnection(strConnAgent)
        Dim DBDap As OleDbDataAdapter
        Dim DBDs As DataSet
        Dim DBDb As DataTable
        DBDs = New DataSet
        DBDb = New DataTable
        DBDap = (New OleDbDataAdapter("Select PolCode, CusCode, CusName, CusAdd1, CusAdd2, CusAdd3, CusPIN, CusMob, CusTel, CusEmail, CusFax, CusOccp, CusEducat, CusDesg, CusHeight, CusWeight, CusDOMarr, CusDOB, FamilyHistory, AgeProof from  NewCustomarMaster", DBcon))
        DBDap.Fill(DBDs, "CustomarDetails")
        b = DBDs.Tables("CustomarDetails")
    End Sub
    ''' <summary>
    ''' Finds the row whose first column (PolCode) equals PolSt and returns columns 1 to 19 in the
    ''' same order as CusDetail's SELECT. If several rows match, the last one wins. If none match,
    ''' every element is Nothing. The table should come from CusDetail, because the columns are read
    ''' by position.
    ''' </summary>
    Public Shared Function CusDetailsFull(ByVal b As DataTable, PolSt As String) As String()
        Dim Str() As String = Nothing
        Dim CusCode, CusName, CusAdd1, CusAdd2, CusAdd3, CusPIN, CusMob, CusTel, CusEmail As String
        Dim CusFax, CusOccp, CusEducat, CusDesg, CusHeight, CusWeight, CusDOMarr, CusDOB, FamilyHistory, AgeProof As String
        For i As Integer = 0 To b.Rows.Count - 1
            ' ToString turns a DBNull into an empty string before the comparison and before Null
            ' is applied.
            Dim str2 As String = b.Rows(i).Item(0).ToString
            If str2 = PolSt Then
                CusCode = Null(b.Rows(i).Item(1).ToString)
                CusName = Null(b.Rows(i).Item(2).ToString)
                CusAdd1 = Null(b.Rows(i).Item(3).ToString)
                CusAdd2 = Null(b.Rows(i).Item(4).ToString)
                CusAdd3 = Null(b.Rows(i).Item(5).ToString)
                CusPIN = Null(b.Rows(i).Item(6).ToString)
                CusMob = Null(b.Rows(i).Item(7).ToString)
                CusTel = Null(b.Rows(i).Item(8).ToString)
                CusEmail = Null(b.Rows(i).Item(9).ToString)
                CusFax = Null(b.Rows(i).Item(10).ToString)
                CusOccp = Null(b.Rows(i).Item(11).ToString)
                CusEducat = Null(b.Rows(i).Item(12).ToString)
                CusDesg = Null(b.Rows(i).Item(13).ToString)
                CusHeight = Null(b.Rows(i).Item(14).ToString)
                CusWeight = Null(b.Rows(i).Item(15).ToString)
                CusDOMarr = Null(b.Rows(i).Item(16).ToString)
                CusDOB = Null(b.Rows(i).Item(17).ToString)
                FamilyHistory = Null(b.Rows(i).Item(18).ToString)
                AgeProof = Null(b.Rows(i).Item(19).ToString)

            End If
        Next
        Str = {CusCode, CusName, CusAdd1, CusAdd2, CusAdd3, CusPIN, CusMob, CusTel, CusEmail, CusFax, CusOccp, CusEducat, CusDesg, CusHeight, CusWeight, CusDOMarr, CusDOB, FamilyHistory, AgeProof}
        Return Str
    End Function
    ''' <summary>
    ''' Checks only the dd/mm/yyyy shape: exactly 10 characters, slashes at positions 3 and 6, and
    ''' the other eight characters numeric. Day and month ranges are not checked, so "99/99/9999"
    ''' passes and "5/11/2023" fails.
    ''' </summary>
    Public Shared Function CheckDate(ByVal Dates As String) As Boolean
        Dim chk As Boolean = True
        If Dates.Length < 10 Then chk = False
        If Dates.Length > 10 Then chk = False
        Dim str1, str2, str3 As String
        str1 = Mid(Dates, 3, 1)
        str2 = Mid(Dates, 6, 1)
        str3 = Mid(Dates, 1, 2) & Mid(Dates, 4, 2) & Mid(Dates, 7, 4)
        If Not IsNumeric(str3) Then chk = False
        If Not ((str1 = "/" And str2 = "/")) Then chk = False
        Return chk
    End Function
    ''' <summary>
    ''' Returns True if any premium date after FUP, stepped by the mode interval, falls within
    ''' FromDate to ToDate according to FromToDate. Stepping stops at the first date on or after
    ''' DOM. Example: with mode Q, FUP 15/01/2020 and DOM 15/01/2021, it tests 15/04/2020,
    ''' 15/07/2020, 15/10/2020 and 15/01/2021.
    ''' </summary>
    Public Shared Function MultiduePol(ByVal PolNo As String, ByVal FromDate As String, ByVal ToDate As String, ByVal DOC As String, ByVal DOM As String, ByVal FUP As String, ByVal Mode As String) As Boolean
        Dim A As Integer
        Dim B As Integer
        Dim R As Boolean
        Dim nodueRDate As DateTime
        R = False
        Dim M As Integer
        M = 0
        Dim fup1 As DateTime
        ' The first letter of Mode picks the step in months. "S" or an unknown letter leaves the
        ' step at 0, so no dates are generated and the result is False.
        If Mid(Mode, 1, 1) = "Y" Then M = 12
        If Mid(Mode, 1, 1) = "H" Then M = 6
        If Mid(Mode, 1, 1) = "Q" Then M = 3
        If Mid(Mode, 1, 1) = "M" Then M = 1
        If Mid(Mode, 1, 1) = "S" Then R = False
        fup1 = CDate(FUP)
        nodueRDate = CDate(FUP)
        ' Dates are rebuilt as yyyymmdd integers, so that a plain numeric comparison orders them
        ' by date. Example: 15/01/2021 becomes 20210115.
        A = Mid(DOM, 7, 4) & Mid(DOM, 4, 2) & Mid(DOM, 1, 2)
        B = Mid(FUP, 7, 4) & Mid(FUP, 4, 2) & Mid(FUP, 1, 2)
        If Not Mid(Mode, 1, 1) = "S" And M > 0 Then
            While B < A
                nodueRDate = fup1.AddMonths(M)
                fup1 = nodueRDate
                ' The new date is turned into a string before Mid slices it, so this assumes the
                ' current culture formats dates as dd/mm/yyyy.
                B = Mid(nodueRDate, 7, 4) & Mid(nodueRDate, 4, 2) & Mid(nodueRDate, 1, 2)
                If FromToDate(FromDate, ToDate, nodueRDate) Then R = True
            End While
        End If
        Return R
    End Function
    ''' <summary>
    ''' A policy counts as lapsed when it stopped paying before maturity (DOM after FUP) and its FUP
    ''' lies between five years and six months before FromDate. Example: FromDate 01/07/2024 gives
    ''' the window 01/07/2019 to 01/01/2024.
    ''' </summary>
    Public Shared Function LapsedPol(PolNoww As String, ByVal FromDate As String, ByVal DOC As String, ByVal DOM As String, ByVal FUP As String) As Boolean
        Dim dt As String
        Dim dm As String
        Dim SC As Integer
        Dim dtt As String
        Dim dmm As String
        If CheckDate(DOC) = False Then Return False
        If CheckDate(FUP) = False Then Return False
        dt = DOC
        dm = DOM
        dtt = FUP
        Dim date1 As DateTime
        Dim date2 As DateTime
        date1 = CDate(FromDate)
        date1 = date1.AddYears(-5)
        date2 = CDate(FromDate)
        date2 = date2.AddMonths(-6)
        Dim f As String
        Dim t As String
        f = date1
        t = date2
        Dim start As DateTime
        Dim last As DateTime
        ' This check must come before CDate(dtt): "00/00/0000" passes CheckDate but cannot be
        ' converted to a date.
        If dtt = "00/00/0000" Or dtt = "NO" Then Return False
        start = CDate(dm)
        last = CDate(dtt)
        SC = DateTime.Compare(start, last)
        ' If DOM is on or before FUP, premiums were paid up to maturity, so the policy is not
        ' lapsed.
        If SC <= 0 Then Return False
        If FromToDate(f, t, dtt) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' A policy counts as in force when DOM is after FUP and FUP lies between six months before
    ''' today and 01/01/2050. The window is anchored on today's date, not on FromDate. Its lower
    ''' edge is six months back, which matches the upper edge of LapsedPol's window when FromDate is
    ''' today.
    ''' </summary>
    Public Shared Function inforce(PolNo As String, ByVal FromDate As String, ByVal DOC As String, ByVal DOM As String, ByVal FUP As String) As Boolean
        Dim dt As String
        Dim dm As String
        Dim ValidUpto, y As DateTime
        Dim dtt As String
        Dim SC As Integer
        If CheckDate(DOC) = False Then Return False
        If CheckDate(FUP) = False Then Return False
        dt = DOC
        dm = DOM
        dtt = FUP
        ' 01/01/2050 reads the same in day-first and month-first formats, so this upper bound does
        ' not depend on culture.
        ValidUpto = CDate("01/01/2050")
        Dim date1 As DateTime
        date1 = Today
        y = date1
        Dim date3 As DateTime
        date3 = y.AddMonths(-6)
        Dim f As String
        Dim t As String
        f = date3
        t = ValidUpto
        Dim start As DateTime
        Dim last As DateTime
        start = CDate(dm)
        last = CDate(dtt)
        SC = DateTime.Compare(start, last)
        ' If DOM is on or before FUP, the policy is paid to maturity and is not treated as in
        ' force.
        If SC <= 0 Then Return False
        If FromToDate(f, t, dtt) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
