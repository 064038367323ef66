' Looks up one numeric value from in-memory tables of pipe-separated text rows by an exact match
' on plan, age and term held in the first three fields. xSTBP and TBP read a single value from the
' fourth field of rows in STBP.R and TPRS.TBP. SDTBP reads rows of 59 fields from xSDTBP.R and
' returns whichever of 56 named value columns the caller picks. Each search stops at the first
' matching row, blank cells count as zero, and 0 also comes back when no row matches or the row
' array is empty.
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Management
Imports System.ServiceProcess
Public Class ReadTextFile
    ''' <summary>
    ''' The column to return is picked by name in T, which must equal one of the 56 local names
    ''' exactly, case included; for instance "TbpFiS" selects field 29. An unknown T on the first
    ''' matching row yields 0 without looking at later rows.
    ''' </summary>
    Public Shared Function SDTBP(ByVal xPlan As String, ByVal xAge As String, ByVal xTerm As String, ByVal T As String) As Double
        SDTBP = 0
        ' Every row is split and fields 0 to 58 are all read before the key test, so any row with
        ' fewer than 59 fields raises IndexOutOfRangeException even when it is not the row being
        ' sought.
        For Y As Integer = 0 To xSDTBP.R.Length - 1
            Dim V() As String = xSDTBP.R(Y).Split("|")
            Dim xxPlan As String = BZ(V(0))
            Dim xxAge As String = BZ(V(1))
            Dim xxTerm As String = BZ(V(2))
            Dim TbpTZ As String = BZ(V(3))
            Dim TbpTO As String = BZ(V(4))
            Dim TbpTT As String = BZ(V(5))
            Dim TbpTTh As String = BZ(V(6))
            Dim TbpTF As String = BZ(V(7))
            Dim TbpTFi As String = BZ(V(8))
            Dim TbpTS As String = BZ(V(9))
            Dim TbpTSe As String = BZ(V(10))
            Dim TbpTE As String = BZ(V(11))
            Dim TbpTN As String = BZ(V(12))

            Dim TbpFZ As String = BZ(V(13))
            Dim TbpFO As String = BZ(V(14))
            Dim TbpFT As String = BZ(V(15))
            Dim TbpFTh As String = BZ(V(16))
            Dim TbpFF As String = BZ(V(17))
            Dim TbpFFi As String = BZ(V(18))
            Dim TbpFS As String = BZ(V(19))
            Dim TbpFSe As String = BZ(V(20))
            Dim TbpFE As String = BZ(V(21))
            Dim TbpFN As String = BZ(V(22))

            Dim TbpFiZ As String = BZ(V(23))
            Dim TbpFiO As String = BZ(V(24))
            Dim TbpFiT As String = BZ(V(25))
            Dim TbpFiTh As String = BZ(V(26))
            Dim TbpFiF As String = BZ(V(27))
            Dim TbpFiFi As String = BZ(V(28))
            Dim TbpFiS As String = BZ(V(29))
            Dim TbpFiSe As String = BZ(V(30))
            Dim TbpFiE As String = BZ(V(31))
            Dim TbpFiN As String = BZ(V(32))

            Dim TbpSZ As String = BZ(V(33))
            Dim TbpSO As String = BZ(V(34))
            Dim TbpST As String = BZ(V(35))
            Dim TbpSTh As String = BZ(V(36))
            Dim TbpSF As String = BZ(V(37))
            Dim TbpSFi As String = BZ(V(38))
            Dim TbpSS As String = BZ(V(39))
            Dim TbpSSe As String = BZ(V(40))
            Dim TbpSE As String = BZ(V(41))
            Dim TbpSN As String = BZ(V(42))

            Dim TbpSeZ As String = BZ(V(43))
            Dim TbpSeO As String = BZ(V(44))
            Dim TbpSeT As String = BZ(V(45))
            Dim TbpSeTh As String = BZ(V(46))
            Dim TbpSeF As String = BZ(V(47))
            Dim TbpSeFi As String = BZ(V(48))
            Dim TbpSeS As String = BZ(V(49))
            Dim TbpSeSe As String = BZ(V(50))
            Dim TbpSeE As String = BZ(V(51))
            Dim TbpSeN As String = BZ(V(52))

            Dim TbpEZ As String = BZ(V(53))
            Dim TbpEO As String = BZ(V(54))
            Dim TbpET As String = BZ(V(55))
            Dim TbpETh As String = BZ(V(56))
            Dim TbpEF As String = BZ(V(57))
            Dim TbpEFi As String = BZ(V(58))

            ' Keys are compared as exact ordinal strings with no trimming or numeric parsing, so
            ' an age of "30" does not match "030" or " 30".
            If xxPlan.Equals(xPlan) AndAlso xxAge.Equals(xAge) AndAlso xxTerm.Equals(xTerm) Then
                If T.Equals("TbpTZ") Then SDTBP = Convert.ToDouble(TbpTZ)
                If T.Equals("TbpTO") Then SDTBP = Convert.ToDouble(TbpTO)
                If T.Equals("TbpTT") Then SDTBP = Convert.ToDouble(TbpTT)
                If T.Equals("TbpTTh") Then SDTBP = Convert.ToDouble(TbpTTh)
                If T.Equals("TbpTF") Then SDTBP = Convert.ToDouble(TbpTF)
                If T.Equals("TbpTFi") Then SDTBP = Convert.ToDouble(TbpTFi)
                If T.Equals("TbpTS") Then SDTBP = Convert.ToDouble(TbpTS)
                If T.Equals("TbpTSe") Then SDTBP = Convert.ToDouble(TbpTSe)
                If T.Equals("TbpTE") Then SDTBP = Convert.ToDouble(TbpTE)
                If T.Equals("TbpTN") Then SDTBP = Convert.ToDouble(TbpTN)

                If T.Equals("TbpFZ") Then SDTBP = Convert.ToDouble(TbpFZ)
                If T.Equals("TbpFO") Then SDTBP = Convert.ToDouble(TbpFO)
                If T.Equals("TbpFT") Then SDTBP = Convert.ToDouble(TbpFT)
                If T.Equals("TbpFTh") Then SDTBP = Convert.ToDouble(TbpFTh)
                If T.Equals("TbpFF") Then SDTBP = Convert.ToDouble(TbpFF)
                If T.Equals("TbpFFi") Then SDTBP = Convert.ToDouble(TbpFFi)
                If T.Equals("TbpFS") Then SDTBP = Convert.ToDouble(TbpFS)
                If T.Equals("TbpFSe") Then SDTBP = Convert.ToDouble(TbpFSe)
                If T.Equals("TbpFE") Then SDTBP = Convert.ToDouble(TbpFE)
                If T.Equals("TbpFN") Then SDTBP = Convert.ToDouble(TbpFN)

                If T.Equals("TbpFiZ") Then SDTBP = Convert.ToDouble(TbpFiZ)
                If T.Equals("TbpFiO") Then SDTBP = Convert.ToDouble(TbpFiO)
                If T.Equals("TbpFiT") Then SDTBP = Convert.ToDouble(TbpFiT)
                If T.Equals("TbpFiTh") Then SDTBP = Convert.ToDouble(TbpFiTh)
                If T.Equals("TbpFiF") Then SDTBP = Convert.ToDouble(TbpFiF)
                If T.Equals("TbpFiFi") Then SDTBP = Convert.ToDouble(TbpFiFi)
                If T.Equals("TbpFiS") Then SDTBP = Convert.ToDouble(TbpFiS)
                If T.Equals("TbpFiSe") Then SDTBP = Convert.ToDouble(TbpFiSe)
                If T.Equals("TbpFiE") Then SDTBP = Convert.ToDouble(TbpFiE)
                If T.Equals("TbpFiN") Then SDTBP = Convert.ToDouble(TbpFiN)

                If T.Equals("TbpSZ") Then SDTBP = Convert.ToDouble(TbpSZ)
                If T.Equals("TbpSO") Then SDTBP = Convert.ToDouble(TbpSO)
                If T.Equals("TbpST") Then SDTBP = Convert.ToDouble(TbpST)
                If T.Equals("TbpSTh") Then SDTBP = Convert.ToDouble(TbpSTh)
                If T.Equals("TbpSF") Then SDTBP = Convert.ToDouble(TbpSF)
                If T.Equals("TbpSFi") Then SDTBP = Convert.ToDouble(TbpSFi)
                If T.Equals("TbpSS") Then SDTBP = Convert.ToDouble(TbpSS)
                If T.Equals("TbpSSe") Then SDTBP = Convert.ToDouble(TbpSSe)
                If T.Equals("TbpSE") Then SDTBP = Convert.ToDouble(TbpSE)
                If T.Equals("TbpSN") Then SDTBP = Convert.ToDouble(TbpSN)

                If T.Equals("TbpSeZ") Then SDTBP = Convert.ToDouble(TbpSeZ)
                If T.Equals("TbpSeO") Then SDTBP = Convert.ToDouble(TbpSeO)
                If T.Equals("TbpSeT") Then SDTBP = Convert.ToDouble(TbpSeT)
                If T.Equals("TbpSeTh") Then SDTBP = Convert.ToDouble(TbpSeTh)
                If T.Equals("TbpSeF") Then SDTBP = Convert.ToDouble(TbpSeF)
                If T.Equals("TbpSeFi") Then SDTBP = Convert.ToDouble(TbpSeFi)
                If T.Equals("TbpSeS") Then SDTBP = Convert.ToDouble(TbpSeS)
                If T.Equals("TbpSeSe") Then SDTBP = Convert.ToDouble(TbpSeSe)
                If T.Equals("TbpSeE") Then SDTBP = Convert.ToDouble(TbpSeE)
                If T.Equals("TbpSeN") Then SDTBP = Convert.ToDouble(TbpSeN)

                If T.Equals("TbpEZ") Then SDTBP = Convert.ToDouble(TbpEZ)
                If T.Equals("TbpEO") Then SDTBP = Convert.ToDouble(TbpEO)
                If T.Equals("TbpET") Then SDTBP = Convert.ToDouble(TbpET)
                If T.Equals("TbpETh") Then SDTBP = Convert.ToDouble(TbpETh)
                If T.Equals("TbpEF") Then SDTBP = Convert.ToDouble(TbpEF)
                If T.Equals("TbpEFi") Then SDTBP = Convert.ToDouble(TbpEFi)

                ' Returning at the first match means a later row with the same plan, age and term
                ' is never consulted.
                Return SDTBP
            End If
        Next
        Return SDTBP
    End Function
    Public Shared Function BZ(ByVal V As String) As String
        If V.Equals("") = True Then V = "0"
        Return V
    End Function
    ''' <summary>
    ''' Same lookup shape as TBP but over STBP.R: fields 0 to 2 are keys and field 3 the value, so
    ''' rows need at least four fields and anything after field 3 is ignored. Example: row
    ''' "A1|25|10|1520.5" with arguments "A1", "25", "10" returns 1520.5, and row "A1|25|10|"
    ''' returns 0.
    ''' </summary>
    Public Shared Function xSTBP(ByVal xPlan As String, ByVal xAge As String, ByVal xTerm As String) As Double
        Dim Tbp As Double = 0
        For Y As Integer = 0 To STBP.R.Length - 1
            Dim V() As String = STBP.R(Y).Split("|")
            Dim xxPlan As String = V(0)
            Dim xxAge As String = V(1)
            Dim xxTerm As String = V(2)
            Dim xxTbp As String = V(3)
            ' Keys are tested before the value is touched, so a malformed value only causes an
            ' error on the row that actually matches.
            If xxPlan.Equals(xPlan) AndAlso xxAge.Equals(xAge) AndAlso xxTerm.Equals(xTerm) Then
                ' Unlike SDTBP, only the value field is normalized; key fields are left as read,
                ' so a blank key field matches only an empty argument, not "0".
                If xxTbp.Equals("") Then xxTbp = "0"
                Tbp = Convert.ToDouble(xxTbp)
                Return Tbp
            End If
        Next
        Return Tbp
    End Function
    ''' <summary>
    ''' Assignments to TBP inside this function set its return value, while TPRS.TBP, qualified by
    ''' TPRS, is the row array being searched; each row carries plan, age, term and value in fields
    ''' 0 to 3.
    ''' </summary>
    Public Shared Function TBP(ByVal xPlan As String, ByVal xAge As String, ByVal xTerm As String) As Double
        TBP = 0
        ' An empty TPRS.TBP runs no iterations and the function returns 0, the same result as a
        ' missing key, so callers cannot tell the two cases apart.
        For Y As Integer = 0 To TPRS.TBP.Length - 1
            Dim V() As String = TPRS.TBP(Y).Split("|")
            Dim xxPlan As String = V(0)
            Dim xxAge As String = V(1)
            Dim xxTerm As String = V(2)
            Dim xxTbp As String = V(3)
            If xxPlan.Equals(xPlan) AndAlso xxAge.Equals(xAge) AndAlso xxTerm.Equals(xTerm) Then
                If xxTbp.Equals("") Then xxTbp = "0"
                TBP = Convert.ToDouble(xxTbp)
                Return TBP
            End If
        Next
        Return TBP
    End Function
End Class
