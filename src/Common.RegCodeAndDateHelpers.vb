Partial Public Class Common

    Public Shared Function CorrectTime(ByRef CB As String) As String
        Dim Hr, Min As Integer
        Dim result As String = "10:10"
        Hr = Val(Mid(CB, 1, 2))
        Min = Val(Mid(CB, 4, 2))
        If Not (Mid(CB, 1, 1) = "_" Or Mid(CB, 2, 1) = "_" Or Mid(CB, 4, 1) = "_" Or Mid(CB, 5, 1) = "_" Or Mid(CB, 4, 1) = "6" Or Mid(CB, 4, 1) = "7" Or Mid(CB, 4, 1) = "8" Or Mid(CB, 4, 1) = "9") Then
            If Hr >= 0 And Hr <= 12 Then
                If Min >= 0 And Min <= 59 Then
                    result = CB
                End If
            End If
        End If
        If CB.Length < 5 Then
            result = "10:10"
        End If
        Return result
    End Function

    Public Shared Function FullDate(ByVal dateold As String) As String
        Dim newdate As String = ""
        Dim MM As String = ""
        Dim DD As String = ""
        Dim YY As String = ""
        Dim store() As String
        Dim DT As String = ""
        On Error Resume Next
        store = dateold.Split("/")
        MM = store(0)
        DD = store(1)
        DT = store(2)
        If MM.Length < 2 Then MM = "0" & store(0)
        If DD.Length < 2 Then DD = "0" & store(1)
        newdate = MM & "/" & DD & "/" & store(2)
        Return newdate
    End Function

    Public Shared Function MedicalReq(x As Integer, y As Integer) As String

        Dim str As String = ""

        If x >= 0 And x <= 200000 And y >= 0 And y <= 35 Then str = "NILL"
        If x >= 0 And x <= 200000 And y >= 36 And y <= 45 Then str = "NILL"
        If x >= 0 And x <= 200000 And y >= 46 And y <= 55 Then str = "NILL"
        If x >= 0 And x <= 200000 And y >= 56 And y <= 100 Then str = "Rest ECG,FBS"

        If x >= 200001 And x <= 500000 And y >= 0 And y <= 35 Then str = "NILL"
        If x >= 200001 And x <= 500000 And y >= 36 And y <= 45 Then str = "NILL"
        If x >= 200001 And x <= 500000 And y >= 46 And y <= 55 Then str = "Rest ECG,FBS"
        If x >= 200001 And x <= 500000 And y >= 56 And y <= 100 Then str = "Rest ECG, Lipidogram, FBS, RUA, Hb%"

        If x >= 500001 And x <= 1000000 And y >= 0 And y <= 35 Then str = "NILL"
        If x >= 500001 And x <= 1000000 And y >= 36 And y <= 45 Then str = "NILL"
        If x >= 500001 And x <= 1000000 And y >= 46 And y <= 55 Then str = "Rest ECG, Lipidogram, FBS, RUA, Hb%"
        If x >= 500001 And x <= 1000000 And y >= 56 And y <= 100 Then str = "Rest ECG, Lipidogram, FBS, RUA, Hb%"

        If x >= 1000001 And x <= 1500000 And y >= 0 And y <= 35 Then str = "NILL"
        If x >= 1000001 And x <= 1500000 And y >= 36 And y <= 45 Then str = "Lipidogram, FBS, RUA, Elisa for HIV Hb%"
        If x >= 1000001 And x <= 1500000 And y >= 46 And y <= 55 Then str = "Rest ECG, SBT-13, RUA, Hb%"
        If x >= 1000001 And x <= 1500000 And y >= 56 And y <= 100 Then str = "Rest ECG, Haemogram, SBT-13, RUA, CTMT"

        If x >= 1500001 And x <= 3500000 And y >= 0 And y <= 35 Then str = "FBS,Lipidogram Elisa for HIV Hb%"
        If x >= 1500001 And x <= 3500000 And y >= 36 And y <= 45 Then str = "Rest ECG, SBT 13, RUA, Hb%"
        If x >= 1500001 And x <= 3500000 And y >= 46 And y <= 55 Then str = "Rest ECG, Haemogram, SBT 13, RUA, CTMT"
        If x >= 1500001 And x <= 3500000 And y >= 56 And y <= 100 Then str = "Rest ECG, Haemogram,  SBT 13, RUA, CTMT,  HbA1c"

        If x >= 3500001 And x <= 5000000 And y >= 0 And y <= 35 Then str = "Rest ECG, SBT 13, RUA, Hb%"
        If x >= 3500001 And x <= 5000000 And y >= 36 And y <= 45 Then str = "Rest ECG,Haemogram, SBT 13, RUA, CTMT"
        If x >= 3500001 And x <= 5000000 And y >= 46 And y <= 55 Then str = "Rest ECG, Haemogram, SBT 13, RUA, CTMT,  HbA1c"
        If x >= 3500001 And x <= 5000000 And y >= 56 And y <= 100 Then str = "Rest ECG,  Haemogram,  SBT-13, RUA, CTMT, HbA1c Chest X Ray"

        If x >= 5000001 And x <= 999999999 And y >= 0 And y <= 35 Then str = "Rest ECG, Haemogram, SBT 13,  RUA"
        If x >= 5000001 And x <= 999999999 And y >= 36 And y <= 45 Then str = "Rest ECG, Haemogram, SBT 13, RUA, CTMT, HbA1c"
        If x >= 5000001 And x <= 999999999 And y >= 46 And y <= 55 Then str = "Rest ECG, Haemogram, SBT 13, RUA, CTMT, HbA1c, Chest X-Ray"
        If x >= 5000001 And x <= 999999999 And y >= 56 And y <= 100 Then str = "Rest ECG, Haemogram, SBT-13, RUA, CTMT, HbA1c, Chest X Ray"

        Return str

    End Function

    Public Shared Function ChekMonthEnd(ProDate As String)
        Dim DD, MM As String
        Dim MonthDate() As String
        Dim MDate As String
        Dim quotient, remainder As Integer
        Dim MonthEndate As String = ""

        DD = Mid(ProDate, 1, 2)
        MM = Mid(ProDate, 4, 2)

        Dim yr As Integer = Val(Mid(ProDate, 7, 4))

        ' Use Math.DivRem method.
        quotient = Math.DivRem(yr, 4, remainder)

        If (remainder > 0) Then
            MonthDate = {"0", "31", "28", "31", "30", "31", "30", "31", "31", "30", "31", "30", "31"}
        Else
            MonthDate = {"0", "31", "29", "31", "30", "31", "30", "31", "31", "30", "31", "30", "31"}
        End If
        MDate = MonthDate(Val(MM))
        MonthEndate = MDate + Mid(ProDate, 3, 8)
        Return MonthEndate
    End Function

    Public Shared Function GetMatchCode() As String
        Dim userCode As String = ""
        Dim colItems As Object
        Dim objitem As Object
        Dim strObject As Object
        Dim strSID As String = Nothing
        strObject = GetObject("winmgmts:\\.\root\cimv2")
        colItems = strObject.ExecQuery("Select * From Win32_UserAccount Where LocalAccount = TRUE")
        For Each objitem In colItems
            If Left(objitem.SID, 6) = "S-1-5-" And Right(objitem.SID, 4) = "-500" Then
                strSID = objitem.SID
            End If
        Next
        strSID = strSID + "5893264587851236589"
        strSID = wordonly(strSID)
        strSID = Mid(strSID, 8, 10)
        strSID = Mid(strSID, 8, 3) + Mid(strSID, 1, 3) + Mid(strSID, 4, 3) + "2"
        Return strSID
    End Function

    Public Shared Function GetUserCodeNew(Optional MobileNo As String = "") As String
        Dim userCode As String = ""
        Dim colItems As Object
        Dim objitem As Object
        Dim strObject As Object
        Dim strSID As String = Nothing
        strObject = GetObject("winmgmts:\\.\root\cimv2")
        colItems = strObject.ExecQuery("Select * From Win32_UserAccount Where LocalAccount = TRUE")
        For Each objitem In colItems
            If Left(objitem.SID, 6) = "S-1-5-" And Right(objitem.SID, 4) = "-500" Then
                strSID = objitem.SID
            End If
        Next
        strSID = strSID.Replace("S-1-5-", "").Replace("-", "")
        strSID = wordonly(strSID)
        If strSID.Length < 15 Then
            Return ""
        End If
        strSID = Mid(MobileNo, 4, 3) + Mid(strSID, 3, 7) + Mid(MobileNo, 7, 4) + Mid(strSID, 12, 8) + Mid(MobileNo, 1, 3)
        Dim returnuserCode As String = Mid(strSID, 1, 5) + "-" + Mid(strSID, 6, 5) + "-" + Mid(strSID, 11, 5) + "-" + Mid(strSID, 16, 5) + "-" + Mid(strSID, 21, 5)
        Return returnuserCode



    End Function

    ' "USR": the code under which the registration server keeps this machine's user for one product.
    Public Shared Function UserAndRegCode(ByVal SysID As String, ByVal SoftCode As String, ByVal CodeType As String) As String
        If CodeType <> "USR" Then Return ""
        Return SoftCode & "-" & SysID
    End Function

    ' The "phone" field sent with a registration: the platform of this copy.
    Public Shared Function PMobile() As String
        Return "WIN"
    End Function

    Public Shared Sub MG(ByVal Msg As String, ByVal MsgType As Integer)
        If MsgType = 2 Then
            MsgBox(Msg, MsgBoxStyle.Exclamation, SV)
        Else
            MsgBox(Msg, MsgBoxStyle.Information, SV)
        End If
    End Sub

    Public Shared Function GetUserCode(ByVal LcDate As String, MobileNo As String) As String
        Dim userCode As String = ""
        Dim colItems As Object
        Dim objitem As Object
        Dim strObject As Object
        Dim strSID As String = Nothing
        strObject = GetObject("winmgmts:\\.\root\cimv2")
        colItems = strObject.ExecQuery("Select * From Win32_UserAccount Where LocalAccount = TRUE")
        For Each objitem In colItems
            If Left(objitem.SID, 6) = "S-1-5-" And Right(objitem.SID, 4) = "-500" Then
                strSID = objitem.SID
            End If
        Next
        strSID = strSID + "5893264587851236589"
        strSID = wordonly(strSID)
        strSID = Mid(strSID, 8, 10)
        strSID = Mid(strSID, 8, 3) + Mid(strSID, 1, 3) + Mid(strSID, 4, 3) + "2"

        Dim Datex5 As String = DateIncrept(datetonum(LcDate))
        Dim phonex5 As String = PhoneIncrept(MobileNo)
        Dim phonenew As String = Mid(phonex5, 1, 3)
        Dim Datex1 As String = Mid(Datex5, 1, 1)
        Dim strSIDx2 As String = Mid(strSID, 1, 3)
        Dim Datex2 As String = Mid(Datex5, 2, 1)
        Dim phonex2 As String = Mid(phonex5, 4, 3)
        Dim Datex3 As String = Mid(Datex5, 3, 1)
        Dim StrSIDx3 As String = Mid(strSID, 4, 3)
        Dim Datex4 As String = Mid(Datex5, 4, 1)
        Dim phonex3 As String = Mid(phonex5, 7, 4)
        Dim Datex6 As String = Mid(Datex5, 5, 1)
        Dim StrSIDx4 As String = Mid(strSID, 7, 4)

        Dim bind As String = phonenew & Datex1 & strSIDx2 & Datex2 & phonex2 & Datex3 & StrSIDx3 & Datex4 & phonex3 & Datex6 & StrSIDx4
        Dim returnuserCode As String = Mid(bind, 1, 5) + "-" + Mid(bind, 6, 5) + "-" + Mid(bind, 11, 5) + "-" + Mid(bind, 16, 5) + "-" + Mid(bind, 21, 5)

        Return returnuserCode

    End Function

    Public Shared Function GetDateMob(usercose As String) As String()

        usercose = Replace(usercose, "-", "")
        Dim DateFromPhone As String

        If usercose = "" Then
            Exit Function
        End If

        Dim Phone As String = PhoneDecrept(Mid(usercose, 1, 3) + Mid(usercose, 9, 3) + Mid(usercose, 17, 4))
        DateFromPhone = numtodate(DateDecrept(Mid(usercose, 4, 1) + Mid(usercose, 8, 1) + Mid(usercose, 12, 1) + Mid(usercose, 16, 1) + Mid(usercose, 21, 1)))

        Dim MatchCode As String = Mid(usercose, 5, 3) + Mid(usercose, 13, 3) + Mid(usercose, 22, 4)


        Dim userDetails() As String = {Phone, DateFromPhone, MatchCode}

        Return userDetails

    End Function

    Public Shared Function GetRegCode(usercodes2 As String, Datet As String, Deg As String) As String
        usercodes2 = Replace(usercodes2, "-", "")
        Dim MachineCode As String
        Dim DCodeseed As String
        Dim switchcode As String
        Dim Code As String
        Dim RegCode As String
        Dim tempLen As Double
        Dim i, k As Integer
        Dim IncSeed, DecSeed, BaseSeed As String
        Dim Month As Double, Days As Integer

        ' The date is turned into a day number the same way datetonum does

        If Datet = "  /  /" Then
            Days = 0
        Else
            Dim date1 As DateTime = DateTime.Parse("01/01/1900")
            Dim date2 As DateTime = DateTime.Parse(Datet)
            Dim span As TimeSpan = date2.Subtract(date1)
            Days = span.TotalDays + 2
        End If

        Datet = Days.ToString

        If Datet.Length < 5 Then
            Application.Exit()
        End If

        'first level decription
        switchcode = Mid(usercodes2, 3, 1)
        DecSeed = ""
        Select Case switchcode
            Case "9"
                DecSeed = "0123456789"
            Case "4"
                DecSeed = "1234567890"
            Case "3"
                DecSeed = "2345678901"
            Case "5"
                DecSeed = "3456789012"
            Case "2"
                DecSeed = "4567890123"
            Case "7"
                DecSeed = "5678901234"
            Case "0"
                DecSeed = "6789012345"
            Case "6"
                DecSeed = "7890123456"
            Case "1"
                DecSeed = "8901234567"
            Case "8"
                DecSeed = "9012345678"
        End Select

        DCodeseed = usercodes2

        RegCode = ""
        BaseSeed = "0123456789"
        'first level
        For i = 0 To Len(DCodeseed) - 1
            k = k + 1
            Code = Mid(DecSeed, InStr(BaseSeed, Mid(DCodeseed, k, 1)), 1)
            RegCode = RegCode + Code
        Next

        usercodes2 = Mid(RegCode, 2, 4) + Mid(Datet, 1, 1) + Mid(RegCode, 7, 4) + Mid(Datet, 2, 1) + Mid(RegCode, 12, 4) + Mid(Datet, 3, 1) + Mid(RegCode, 17, 4) + Mid(Datet, 4, 1) + Mid(RegCode, 22, 4) + Mid(Datet, 5, 1)
        'encode second code
        switchcode = Mid(usercodes2, 25, 1)
        Select Case switchcode
            Case "9"
                DecSeed = "0123456789"
            Case "4"
                DecSeed = "1234567890"
            Case "3"
                DecSeed = "2345678901"
            Case "5"
                DecSeed = "3456789012"
            Case "2"
                DecSeed = "4567890123"
            Case "7"
                DecSeed = "5678901234"
            Case "0"
                DecSeed = "6789012345"
            Case "6"
                DecSeed = "7890123456"
            Case "1"
                DecSeed = "8901234567"
            Case "8"
                DecSeed = "9012345678"
        End Select

        DCodeseed = usercodes2
        RegCode = ""
        k = 0
        Code = ""

        'second level seed
        If Deg = "A" Then BaseSeed = "5849620371"
        If Deg = "C" Then BaseSeed = "6203715849"
        If Deg = "D" Then BaseSeed = "4962035718"

        'second level encription
        For i = 0 To Len(DCodeseed) - 1
            k = k + 1
            Code = Mid(DecSeed, InStr(BaseSeed, Mid(DCodeseed, k, 1)), 1)
            RegCode = RegCode + Code
        Next

        Return RegCode

    End Function

    Public Shared Function wordonly(a As String)
        Dim c As String = ""
        For i = 0 To a.Length - 1
            If Asc(a.Chars(i)) < 48 Or Asc(a.Chars(i)) > 57 Then
                Continue For
            Else
                c = c + a.Chars(i)
                Continue For
            End If
        Next
        Return c
    End Function

    Public Shared Function numtodate(d As Integer)
        Dim date1 As DateTime = DateTime.Parse("01/01/1900")
        Dim date2 As DateTime = date1.AddDays(d - 2)
        Return date2
    End Function

    Public Shared Function datetonum(a As String)
        Dim Days As Integer
        If a = "  /  /" Then
            Days = 0
        Else
            Dim date1 As DateTime = DateTime.Parse("01/01/1900")
            Dim date2 As DateTime = DateTime.Parse(a)
            Dim span As TimeSpan = date2.Subtract(date1)
            Days = span.TotalDays + 2
        End If
        Return Days
    End Function

End Class
