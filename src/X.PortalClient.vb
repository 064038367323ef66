Imports System.Net
Imports System.Net.Http
Imports System.Text

Partial Public Class X

    ''' <summary>
    ''' Value of the first "key": in a JSON text. A quoted value comes back without its quotes (\" and \\
    ''' undone); a bare value (number, true, null) comes back as written, so JSON null gives "null". A
    ''' missing key gives "".
    ''' </summary>
    Public Shared Function GetJsonVal(ByVal json As String, ByVal key As String) As String
        If json Is Nothing Then Return ""
        Dim p As Integer = json.IndexOf("""" & key & """")
        If p < 0 Then Return ""
        p = json.IndexOf(":", p + key.Length + 2)
        If p < 0 Then Return ""
        p += 1
        While p < json.Length AndAlso Char.IsWhiteSpace(json(p))
            p += 1
        End While
        If p >= json.Length Then Return ""
        Dim sb As New StringBuilder
        If json(p) = """"c Then
            p += 1
            While p < json.Length AndAlso json(p) <> """"c
                If json(p) = "\"c AndAlso p + 1 < json.Length Then p += 1
                sb.Append(json(p))
                p += 1
            End While
            Return sb.ToString()
        End If
        While p < json.Length AndAlso json(p) <> ","c AndAlso json(p) <> "}"c AndAlso json(p) <> "]"c
            sb.Append(json(p))
            p += 1
        End While
        Return sb.ToString().Trim()
    End Function

    ''' <summary>
    ''' The portal's yyyy-MM-dd (a time after it is dropped) as dd/MM/yyyy, e.g. "2015-03-28" gives
    ''' "28/03/2015". Any other text is returned unchanged.
    ''' </summary>
    Public Shared Function REV(ByVal d As String) As String
        If d Is Nothing Then Return ""
        Dim s As String = d.Trim()
        If s.Length >= 10 AndAlso s(4) = "-"c AndAlso s(7) = "-"c Then
            Return s.Substring(8, 2) & "/" & s.Substring(5, 2) & "/" & s.Substring(0, 4)
        End If
        Return d
    End Function

    ''' <summary>
    ''' The portal's payment mode (instalments a year, or its short name) as the mode names the policy
    ''' tables hold: 1/Y Yearly, 2/H Half Yearly, 4/Q Quarterly, 12/M Monthly, 0/S Single. Anything else
    ''' is returned unchanged.
    ''' </summary>
    Public Shared Function PortalModeName(ByVal m As String) As String
        Select Case UCase(Trim(m))
            Case "1", "01", "Y", "YLY", "YEARLY"
                Return "Yearly"
            Case "2", "02", "H", "HLY", "HALF YEARLY", "HALFYEARLY", "HALF-YEARLY"
                Return "Half Yearly"
            Case "4", "04", "Q", "QLY", "QUARTERLY"
                Return "Quarterly"
            Case "12", "M", "MLY", "MONTHLY", "ECS", "SSS", "NACH"
                Return "Monthly"
            Case "0", "00", "S", "SGL", "SINGLE"
                Return "Single"
        End Select
        Return m
    End Function

    ''' <summary>"M"/"1" gives Male, "F"/"2" Female; anything else is returned unchanged.</summary>
    Public Shared Function Sex(ByVal s As String) As String
        Select Case UCase(Trim(s))
            Case "M", "1", "MALE"
                Return "Male"
            Case "F", "2", "FEMALE"
                Return "Female"
        End Select
        Return s
    End Function

    ''' <summary>
    ''' The nominee relation as the masters name it: a relation code goes through Common.RelationNTV,
    ''' a text is proper-cased ("WIFE" gives "Wife"), and "null" gives "".
    ''' </summary>
    Public Shared Function xRelation(ByVal r As String) As String
        If r Is Nothing OrElse r = "null" Then Return ""
        If IsNumeric(r) Then Return Common.RelationNTV(r)
        Return StrConv(r, VbStrConv.ProperCase)
    End Function

    ''' <summary>
    ''' True while the premium paying term is still running, i.e. DOC (dd/MM/yyyy) plus PPT years is
    ''' after today, so a lapsed policy can still be revived. A text that is not a date gives False.
    ''' </summary>
    Public Shared Function CanRevive(ByVal xDOC As String, ByVal xPPT As String) As Boolean
        Try
            Dim endPay As Date = Date.ParseExact(xDOC, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture).AddYears(CInt(Val(xPPT)))
            Return endPay > Today
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The status text for the message: the portal's short description when it has one, else its
    ''' status code.
    ''' </summary>
    Public Shared Function GetStatus(ByVal StatusText As String, ByVal StatusCode As String) As String
        If StatusText <> "" AndAlso StatusText <> "null" Then Return StatusText
        Return StatusCode
    End Function

    ''' <summary>
    ''' Adds N "YEARS", "MONTHS" or "DAYS" to a dd/MM/yyyy date and gives dd/MM/yyyy; "15/03/2020", 5,
    ''' "YEARS" gives "15/03/2025". A text that is not a date throws.
    ''' </summary>
    Public Shared Function AddDate(ByVal d As String, ByVal n As Integer, ByVal unit As String) As String
        Dim dt As Date = Date.ParseExact(d, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        Select Case UCase(unit)
            Case "YEARS" : dt = dt.AddYears(n)
            Case "MONTHS" : dt = dt.AddMonths(n)
            Case Else : dt = dt.AddDays(n)
        End Select
        Return dt.ToString("dd'/'MM'/'yyyy")
    End Function

    ''' <summary>
    ''' The answer to the portal's arithmetic question, cleaned of spaces by the callers: "Whatis2+3"
    ''' gives "5", "Whatis9-4" "5", "Whatis3*4" or "3x4" "12", "Whatis8/2" "4"; the words plus, minus,
    ''' into, times and by work too. A question without two numbers gives "".
    ''' </summary>
    Public Shared Function Answers(ByVal Question As String) As String
        Dim q As String = LCase(If(Question, ""))
        q = q.Replace("plus", "+").Replace("minus", "-").Replace("multipliedby", "*").Replace("times", "*").Replace("into", "*").Replace("dividedby", "/").Replace("by", "/")
        Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(q, "(\d+)\s*([-+*x/])\s*(\d+)")
        If Not m.Success Then Return ""
        Dim a As Long = CLng(m.Groups(1).Value)
        Dim b As Long = CLng(m.Groups(3).Value)
        Select Case m.Groups(2).Value
            Case "+" : Return CStr(a + b)
            Case "-" : Return CStr(a - b)
            Case "/" : If b = 0 Then Return "" Else Return CStr(a \ b)
            Case Else : Return CStr(a * b)
        End Select
    End Function

    ''' <summary>How many times word occurs in text (0 for an empty word).</summary>
    Public Shared Function word_frequency(ByVal word As String, ByVal text As String) As Integer
        If String.IsNullOrEmpty(word) OrElse text Is Nothing Then Return 0
        Dim n As Integer = 0
        Dim p As Integer = text.IndexOf(word)
        While p >= 0
            n += 1
            p = text.IndexOf(word, p + word.Length)
        End While
        Return n
    End Function

    ''' <summary>UTF-8 text as Base64, the form the portal takes policy numbers in.</summary>
    Public Shared Function EncodeTo64(ByVal s As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(If(s, "")))
    End Function

    ''' <summary>
    ''' The portal's encoding of the search values (context and dates). A is the page that holds the
    ''' portal's script in the original; the encoding it applies here is Base64 of the UTF-8 text.
    ''' </summary>
    Public Shared Function xEncyript(ByVal s As String, ByVal A As WebBrowser) As String
        Return EncodeTo64(s)
    End Function

    ''' <summary>Percent-encodes a value for a query string ("+" gives "%2B", "=" gives "%3D").</summary>
    Public Shared Function xUrlEncode(ByVal s As String, ByVal A As WebBrowser) As String
        Return Uri.EscapeDataString(If(s, ""))
    End Function

    ''' <summary>
    ''' The portal address: the PortalUrl setting (e.g. http://127.0.0.1:8765), without a trailing slash.
    ''' </summary>
    Public Shared Function PortalBase() As String
        Return My.Settings.PortalUrl.TrimEnd("/"c)
    End Function

    Private Shared Function Client() As HttpClient
        If _httpClient Is Nothing Then
            _httpClient = New HttpClient()
            _httpClient.Timeout = TimeSpan.FromSeconds(60)
        End If
        Return _httpClient
    End Function

    ''' <summary>
    ''' Posts a form to the portal path and returns the reply text; a failed connection gives "".
    ''' </summary>
    Private Shared Function PortalPost(ByVal path As String, ByVal ParamArray fields() As String) As String
        Try
            Dim body As New StringBuilder
            For i As Integer = 0 To fields.Length - 2 Step 2
                If body.Length > 0 Then body.Append("&")
                body.Append(fields(i)).Append("=").Append(Uri.EscapeDataString(If(fields(i + 1), "")))
            Next
            Dim req As New HttpRequestMessage(HttpMethod.Post, PortalBase() & path)
            req.Content = New StringContent(body.ToString(), Encoding.UTF8, "application/x-www-form-urlencoded")
            If accesstoken <> "" Then req.Headers.TryAddWithoutValidation("Authorization", "Bearer " & accesstoken)
            Dim res As HttpResponseMessage = Client().SendAsync(req).Result
            Return res.Content.ReadAsStringAsync().Result
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' GET of a portal address with the login token; the reply goes to NOPU.rawresponse ("" when the
    ''' portal can't be reached or refuses).
    ''' </summary>
    Public Shared Sub PortalGet(ByVal url As String)
        NOPU.rawresponse = ""
        Try
            Dim req As New HttpRequestMessage(HttpMethod.Get, url)
            req.Headers.TryAddWithoutValidation("Authorization", "Bearer " & accesstoken)
            Dim res As HttpResponseMessage = Client().SendAsync(req).Result
            If res.IsSuccessStatusCode Then NOPU.rawresponse = res.Content.ReadAsStringAsync().Result
        Catch ex As Exception
            NOPU.rawresponse = ""
        End Try
    End Sub

    ''' <summary>
    ''' Login by the agency's MPIN (AgencyMaster mobmpin, mpin, ukeynew and deviceid, loaded into NOPU when
    ''' the agency is picked). Sets accesstoken and idamId; the reply, with any refusal text, is left in
    ''' NOPU.rawresponse.
    ''' </summary>
    Public Shared Sub LoginMPIN()
        accesstoken = ""
        xMPIN = NOPU.xMPIN
        xMOB = NOPU.xMPINMob
        xUK = NOPU.xUKey
        xMat = NOPU.xMatID
        NOPU.rawresponse = PortalPost("/AgentBFFService/auth/mpinlogin", "mobileNo", xMOB, "mpin", xMPIN, "appId", xUK, "deviceId", xMat)
        accesstoken = GetJsonVal(NOPU.rawresponse, "accessToken")
        idamId = GetJsonVal(NOPU.rawresponse, "idamId")
    End Sub

    ''' <summary>
    ''' Asks the portal to send an OTP to the agency's registered mobile (mobmpin, with the agent's date of
    ''' birth); keeps the otpReference that LoginSubOTP sends back with the code.
    ''' </summary>
    Public Shared Sub LoginOTP()
        accesstoken = ""
        otpReference = ""
        xMOB = NOPU.xMPINMob
        NOPU.rawresponse = PortalPost("/AgentBFFService/auth/generateotp", "mobileNo", xMOB, "dob", NOPU.xAgtdob)
        otpReference = GetJsonVal(NOPU.rawresponse, "otpReference")
    End Sub

    ''' <summary>Completes the OTP login with the code the user typed (xOTP); sets accesstoken.</summary>
    Public Shared Sub LoginSubOTP()
        accesstoken = ""
        NOPU.rawresponse = PortalPost("/AgentBFFService/auth/validateotp", "otpReference", otpReference, "otp", xOTP)
        accesstoken = GetJsonVal(NOPU.rawresponse, "accessToken")
        idamId = GetJsonVal(NOPU.rawresponse, "idamId")
    End Sub

    ''' <summary>
    ''' Registers this machine for MPIN login (mobile, the MPIN set with the insurer and the agent's date of
    ''' birth). Returns the portal's reply; its appId and deviceId are what ukeynew and deviceid store.
    ''' </summary>
    Public Shared Function GetMPIN(ByVal Mobile As String, ByVal MPIN As String, ByVal DOB As String) As String
        Return PortalPost("/AgentBFFService/auth/registermpin", "mobileNo", Mobile, "mpin", MPIN, "dob", DOB)
    End Function

End Class
