' Stand-in for the insurer's agent portal (AgentBFFService: MPIN and OTP login, MPIN registration, policy search and
' policy info, which X and NOPU.BackgroundWorkersAndOtp call) and for the download server that FrmDownload fetches e-circulars, forms and
' support files from (PAP/...). A small HTTP server (System.Net.HttpListener) on this machine's loopback address,
' at My.Settings.PortalUrl; NOPU and FrmDownload start it. It answers from its own store, the folder Store
' (PortalStore beside the program):
'   agents.txt    one agent a line: mobile|date of birth (dd/MM/yyyy)|MPIN|appId|deviceId|agency code|name
'   policies.txt  one policy a line: agency code|policy number|name|plan name|plan|status code|status text|
'                 commencement (yyyy-MM-dd)|first unpaid (yyyy-MM-dd)|sum assured|term|PPT|mode (1,2,4,12,0)|premium|
'                 birth date (yyyy-MM-dd)|sex (M/F)|mobile|email|address 1|address 2|address 3|PIN|branch code|
'                 branch name|nominee|nominee relation
'   PAP\...       the files of the download server, e.g. PAP\ECircular\CF814.pdf
'   Captcha.jpeg  the captcha image of the older portal's pages (/LICEPS/Captcha.jpeg)
' Lines starting with # are notes. An OTP is "sent" by writing it to otp.txt in the store.
Imports System.IO
Imports System.Net
Imports System.Text

Public Class PortalStandIn

    Public Shared Store As String = Path.Combine(Application.StartupPath, "PortalStore")

    Private Shared listener As HttpListener
    Private Shared ReadOnly sessions As New Dictionary(Of String, String)
    Private Shared ReadOnly otps As New Dictionary(Of String, String())
    Private Shared ReadOnly gate As New Object
    Private Shared ReadOnly rnd As New Random

    ''' <summary>
    ''' Starts serving at My.Settings.PortalUrl. Nothing happens when it already serves, when the address is not this
    ''' machine, or when another copy of the program serves there already.
    ''' </summary>
    Public Shared Sub Start()
        SyncLock gate
            If listener IsNot Nothing Then Exit Sub
            Dim place As New Uri(My.Settings.PortalUrl)
            If Not place.IsLoopback Then Exit Sub
            Dim l As New HttpListener()
            l.Prefixes.Add(place.GetLeftPart(UriPartial.Authority) & "/")
            Try
                l.Start()
            Catch ex As Exception
                Exit Sub
            End Try
            listener = l
            listener.BeginGetContext(AddressOf Received, Nothing)
        End SyncLock
    End Sub

    Public Shared Sub [Stop]()
        SyncLock gate
            If listener Is Nothing Then Exit Sub
            Try
                listener.Close()
            Catch ex As Exception
            End Try
            listener = Nothing
        End SyncLock
    End Sub

    Private Shared Sub Received(ByVal result As IAsyncResult)
        Dim context As HttpListenerContext
        Try
            context = listener.EndGetContext(result)
            listener.BeginGetContext(AddressOf Received, Nothing)
        Catch ex As Exception
            Exit Sub
        End Try
        Dim status As Integer = 200
        Dim body() As Byte
        Dim kind As String = "application/json; charset=utf-8"
        Try
            Dim p As String = context.Request.Url.AbsolutePath
            If p.StartsWith("/PAP/", StringComparison.OrdinalIgnoreCase) Then
                Dim f As String = Path.Combine(Store, "PAP", Uri.UnescapeDataString(p.Substring(5)).Replace("/"c, Path.DirectorySeparatorChar))
                If File.Exists(f) AndAlso Path.GetFullPath(f).StartsWith(Path.GetFullPath(Store)) Then
                    body = File.ReadAllBytes(f)
                    kind = "application/octet-stream"
                Else
                    status = 404
                    body = Encoding.UTF8.GetBytes("Not Found")
                    kind = "text/plain"
                End If
            ElseIf p = "/LICEPS/Captcha.jpeg" Then
                body = File.ReadAllBytes(Path.Combine(Store, "Captcha.jpeg"))
                kind = "image/jpeg"
            Else
                Dim form As Specialized.NameValueCollection = Nothing
                If context.Request.HttpMethod = "POST" Then
                    Using r As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                        form = Web.HttpUtility.ParseQueryString(r.ReadToEnd())
                    End Using
                End If
                Dim token As String = If(context.Request.Headers("Authorization"), "").Replace("Bearer ", "").Trim()
                Dim answer As String = Portal(p, form, context.Request.QueryString, token)
                If answer Is Nothing Then
                    status = 401
                    answer = "{""message"":""Unauthorized""}"
                End If
                body = Encoding.UTF8.GetBytes(answer)
            End If
        Catch ex As Exception
            status = 500
            body = Encoding.UTF8.GetBytes("{""message"":""" & Js(ex.Message) & """}")
        End Try
        Try
            context.Response.StatusCode = status
            context.Response.ContentType = kind
            context.Response.KeepAlive = False
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The reply to a portal call; Nothing when the call needs a login it does not have.</summary>
    Private Shared Function Portal(ByVal p As String, ByVal form As Specialized.NameValueCollection, ByVal query As Specialized.NameValueCollection, ByVal token As String) As String
        If form Is Nothing Then form = New Specialized.NameValueCollection
        Select Case p
            Case "/AgentBFFService/auth/mpinlogin"
                Dim a As String() = Agent(form("mobileNo"), Nothing)
                If a Is Nothing Then Return "{""message"":""Invalid Mobile Number""}"
                If a(3) = "" OrElse a(3) <> form("appId") OrElse a(4) <> form("deviceId") Then Return "{""message"":""Invalid Appid""}"
                If a(2) <> form("mpin") Then Return "{""message"":""Invalid Mpin""}"
                Return LoggedIn(a)
            Case "/AgentBFFService/auth/generateotp"
                Dim a As String() = Agent(form("mobileNo"), form("dob"))
                If a Is Nothing Then Return "{""message"":""Invalid Mobile Number Or Date Of Birth""}"
                Dim ref As String = Guid.NewGuid().ToString("N")
                Dim otp As String = rnd.Next(100000, 1000000).ToString()
                SyncLock gate
                    otps(ref) = New String() {otp, a(0)}
                End SyncLock
                File.WriteAllText(Path.Combine(Store, "otp.txt"), otp)
                Return "{""otpReference"":""" & ref & """,""message"":""OTP sent to registered mobile""}"
            Case "/AgentBFFService/auth/validateotp"
                Dim o As String() = Nothing
                SyncLock gate
                    If otps.TryGetValue(If(form("otpReference"), ""), o) AndAlso o(0) = form("otp") Then otps.Remove(form("otpReference")) Else o = Nothing
                End SyncLock
                If o Is Nothing Then Return "{""message"":""Invalid OTP""}"
                Return LoggedIn(Agent(o(1), Nothing))
            Case "/AgentBFFService/auth/registermpin"
                Dim a As String() = Agent(form("mobileNo"), form("dob"))
                If a Is Nothing Then Return "{""message"":""Invalid Mobile Number Or Date Of Birth""}"
                If a(2) <> form("mpin") Then Return "{""message"":""Invalid Mpin""}"
                a(3) = Guid.NewGuid().ToString("N").Substring(0, 16)
                a(4) = Guid.NewGuid().ToString("N").Substring(0, 12)
                SaveAgent(a)
                Return "{""appId"":""" & a(3) & """,""deviceId"":""" & a(4) & """}"
        End Select
        Dim agency As String = Nothing
        SyncLock gate
            If Not sessions.TryGetValue(token, agency) Then Return Nothing
        End SyncLock
        Select Case p
            Case "/AgentBFFService/agents/policysearch"
                Dim context As String = FromBase64(query("context"))
                Dim fromDoc As String = FromBase64(query("startDoc"))
                Dim toDoc As String = FromBase64(query("endDoc"))
                Dim sb As New StringBuilder("{""policies"":[")
                Dim n As Integer = 0
                For Each r As String() In Policies()
                    If r(0) = agency AndAlso (context <> "doc" OrElse (String.CompareOrdinal(r(7), fromDoc) >= 0 AndAlso String.CompareOrdinal(r(7), toDoc) <= 0)) Then
                        If n > 0 Then sb.Append(",")
                        n += 1
                        sb.Append("{""policyNumber"":""").Append(Js(r(1))).Append(""",""fullName"":""").Append(Js(r(2)))
                        sb.Append(""",""planName"":""").Append(Js(r(3))).Append(""",""agencyCode"":""").Append(Js(r(0)))
                        sb.Append(""",""planNumber"":""").Append(Js(r(4))).Append(""",""policyStatus"":""").Append(Js(r(5)))
                        sb.Append(""",""firstUnpaid"":""").Append(Js(r(8))).Append(""",""doc"":""").Append(Js(r(7)))
                        sb.Append(""",""sumAssured"":").Append(Num(r(9))).Append(",""policyTerm"":").Append(Num(r(10)))
                        sb.Append(",""paymentMode"":").Append(Num(r(12))).Append(",""premiumAmount"":").Append(Num(r(13))).Append("}")
                    End If
                Next
                sb.Append("],""total"":").Append(n).Append("}")
                Return sb.ToString()
            Case "/AgentBFFService/agentpolicy/policyInfo"
                Dim pol As String = FromBase64(query("policyNumber"))
                For Each r As String() In Policies()
                    If r(0) = agency AndAlso r(1) = pol Then Return PolicyInfo(r)
                Next
                Return "{""message"":""Policy Not Found""}"
        End Select
        Return "{""message"":""Unknown Service""}"
    End Function

    ''' <summary>The full policy record, in the key order DataFullNew slices it by (branch, agencyCode, person, branchCode, agent, billingInfo).</summary>
    Private Shared Function PolicyInfo(ByVal r As String()) As String
        Dim a As String() = Nothing
        For Each x As String() In Agents()
            If x(5) = r(0) Then a = x
        Next
        Dim maturity As String = ""
        Dim d As Date
        If Date.TryParseExact(r(7), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then maturity = d.AddYears(CInt(Val(r(10)))).ToString("dd'/'MM'/'yyyy")
        Dim sb As New StringBuilder("{")
        sb.Append("""policyNumber"":""").Append(Js(r(1))).Append(""",""planName"":""").Append(Js(r(3)))
        sb.Append(""",""mode"":""").Append(Js(r(12))).Append(""",""premium"":").Append(Num(r(13)))
        sb.Append(",""policyStatus"":""").Append(Js(r(5))).Append(""",""commenceDate"":""").Append(Js(r(7)))
        sb.Append(""",""plan"":""").Append(Js(r(4))).Append(""",""policyTerm"":").Append(Num(r(10)))
        sb.Append(",""firstUnpaidPremiumDate"":""").Append(Js(r(8))).Append(""",""sumAssured"":").Append(Num(r(9)))
        sb.Append(",""premiumPayingTerm"":").Append(Num(r(11))).Append(",""dateOfMaturity"":""").Append(maturity)
        sb.Append(""",""statusShortDesc"":""").Append(Js(r(6))).Append("""")
        sb.Append(",""branch"":{""branchName"":""").Append(Js(r(23))).Append(""",""address1"":"""",""address2"":"""",""address3"":"""",""city"":""""}")
        sb.Append(",""agencyCode"":""").Append(Js(r(0))).Append("""")
        sb.Append(",""person"":{""fullName"":""").Append(Js(r(2))).Append(""",""birthDate"":""").Append(Js(r(14)))
        sb.Append(""",""sex"":""").Append(Js(r(15))).Append(""",""profileMobileNo"":""").Append(Js(r(16)))
        sb.Append(""",""profileEmail"":""").Append(Js(r(17))).Append(""",""address1"":""").Append(Js(r(18)))
        sb.Append(""",""address2"":""").Append(Js(r(19))).Append(""",""address3"":""").Append(Js(r(20)))
        sb.Append(""",""pin"":""").Append(Js(r(21))).Append("""}")
        sb.Append(",""branchCode"":""").Append(Js(r(22))).Append("""")
        If r(24) <> "" Then sb.Append(",""nomineeName"":""").Append(Js(r(24))).Append(""",""nomineeRelation"":""").Append(Js(r(25))).Append(""",""nomineeAge"":""""")
        sb.Append(",""agent"":{""agentName"":""").Append(Js(If(a Is Nothing, "", a(6)))).Append(""",""agencyCode"":""").Append(Js(r(0)))
        sb.Append(""",""address1"":"""",""address2"":"""",""address3"":""""}")
        sb.Append(",""billingInfo"":{""mode"":""").Append(Js(r(12))).Append("""}}")
        Return sb.ToString()
    End Function

    Private Shared Function LoggedIn(ByVal a As String()) As String
        Dim token As String = Guid.NewGuid().ToString("N")
        SyncLock gate
            sessions(token) = a(5)
        End SyncLock
        Return "{""accessToken"":""" & token & """,""idamId"":""" & Js(a(5)) & """}"
    End Function

    ''' <summary>The agent with this mobile number (and this date of birth, when one is given).</summary>
    Private Shared Function Agent(ByVal mobile As String, ByVal dob As String) As String()
        If String.IsNullOrEmpty(mobile) Then Return Nothing
        For Each a As String() In Agents()
            If a(0) = mobile AndAlso (dob Is Nothing OrElse a(1) = dob) Then Return a
        Next
        Return Nothing
    End Function

    Private Shared Sub SaveAgent(ByVal a As String())
        SyncLock gate
            Dim f As String = Path.Combine(Store, "agents.txt")
            Dim lines As New List(Of String)
            For Each l As String In File.ReadAllLines(f)
                If Not l.StartsWith("#") AndAlso l.Split("|"c)(0) = a(0) Then lines.Add(String.Join("|", a)) Else lines.Add(l)
            Next
            File.WriteAllLines(f, lines.ToArray())
        End SyncLock
    End Sub

    Private Shared Function Agents() As List(Of String())
        Return Rows("agents.txt", 7)
    End Function

    Private Shared Function Policies() As List(Of String())
        Return Rows("policies.txt", 26)
    End Function

    Private Shared Function Rows(ByVal name As String, ByVal width As Integer) As List(Of String())
        Dim list As New List(Of String())
        Dim f As String = Path.Combine(Store, name)
        If Not File.Exists(f) Then Return list
        SyncLock gate
            For Each l As String In File.ReadAllLines(f)
                If l.Trim() = "" OrElse l.StartsWith("#") Then Continue For
                Dim c As String() = l.Split("|"c)
                If c.Length < width Then ReDim Preserve c(width - 1)
                For i As Integer = 0 To c.Length - 1
                    c(i) = If(c(i), "").Trim()
                Next
                list.Add(c)
            Next
        End SyncLock
        Return list
    End Function

    Private Shared Function FromBase64(ByVal s As String) As String
        Try
            Return Encoding.UTF8.GetString(Convert.FromBase64String(If(s, "")))
        Catch ex As FormatException
            Return ""
        End Try
    End Function

    Private Shared Function Num(ByVal s As String) As String
        If IsNumeric(s) Then Return s
        Return "0"
    End Function

    Private Shared Function Js(ByVal s As String) As String
        Return If(s, "").Replace("\", "\\").Replace("""", "\""")
    End Function

End Class
