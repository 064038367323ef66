' Shared helpers for a desktop tool that reads an agent database through OleDb, drives a
' WebBrowser control through a web portal, and computes late-fee and backdating amounts for
' premiums. The date helpers form a chain: ConvertDate checks its dd/mm/yyyy input with
' IsDDMMYYYY, MyDateDiff builds on ConvertDate, and NEWLATEFEE and backdating build on both.
' Failures are not thrown to callers; they set the module-wide iserror and errormsg fields. Each
' helper resets those fields on entry through clearerror, so a caller must check them right after
' the call it cares about. Every date passed around as a string is expected in dd/mm/yyyy form.
Imports System.Net
Imports System.Data.OleDb

Namespace PerFectNew
Module Module12
    'memorial
    Public key As Integer = 129
    Public c As Boolean
    Public iserror As Boolean
    Public errormsg As String
    Public d As Boolean
    Public e As Boolean
    Public f As Boolean
    Public g As Boolean
    Public h As Boolean
    Public i As Boolean
    Public j As Boolean
    Public k As Boolean
    ' End
    Public P(27) As Boolean
    Public ARPItitle As String = ""
    Public ARPIname As String = ""
    Public ARPIdob As String = ""
    Public ARPIage As Integer = 0
    'Build To Endow
    Public CB014 As Boolean = False
    Public CB149 As Boolean = False
    Public CB005 As Boolean = False
    Public TPR As Double = 0
    Public TaxRate As Double = 0
    Public ParentsIncluded As Boolean = False
    Public ParentsCoveredMoreThan60 As Boolean = True
    Public AgePI As Integer = 0
    Public strConnWeb As String

    ''' <summary>
    ''' Starts rundll32 five times with different ClearMyTracksByProcess arguments. Process.Start
    ''' returns without waiting, so the five runs can overlap. If any start throws, the later ones
    ''' are skipped and a message box titled with strCompany is shown.
    ''' </summary>
    Public Sub clearBrowser()
        Try
            Process.Start("rundll32.exe", "InetCpl.cpl,ClearMyTracksByProcess 8")
            Process.Start("rundll32.exe", "InetCpl.cpl,ClearMyTracksByProcess 2")
            Process.Start("rundll32.exe", "InetCpl.cpl,ClearMyTracksByProcess 16")
            Process.Start("rundll32.exe", "InetCpl.cpl,ClearMyTracksByProcess 255")
            Process.Start("rundll32.exe", "InetCpl.cpl,ClearMyTracksByProcess 4351")
        Catch ex As Exception
            MsgBox("Browser history is not clear. Please close program and re run!", MsgBoxStyle.Information, strCompany)
        End Try
    End Sub
    ''' <summary>
    ''' Reports reachability by requesting the RegistrationServer setting and treating any completed
    ''' response as True and any exception as False.
    ''' </summary>
    Public Function InternetConnection() As Boolean
        Dim objWebRequest As WebRequest
        RegistrationServerStandIn.Start()
        ' Create runs outside the Try, so a malformed setting value throws to the caller instead
        ' of returning False.
        objWebRequest = WebRequest.Create(My.Settings.RegistrationServer)

        Try
            ' GetResponse throws a WebException for failed connections and for error status codes,
            ' and both land in the Catch. Closing the response releases the connection.
            objWebRequest.GetResponse().Close()
            objWebRequest = Nothing
            Return True

        Catch ex As Exception
            objWebRequest = Nothing
            Return False
        End Try
    End Function

    Public Function WebServerAddress() As String
        Return "123"
    End Function
    ''' <summary>
    ''' Has no As clause, so it returns the Integer total boxed as Object. It opens and closes its
    ''' own connection on strConnAgent on every call.
    ''' </summary>
    Public Function CountAgency()

        Dim total As Integer = 0

        Dim objconn As New OleDbConnection(strConnAgent)
        If objconn.State = ConnectionState.Closed Then objconn.Open()
        Dim sqlcount As String = "select count(*) from AgencyMaster"

        Dim objcmd As New OleDbCommand(sqlcount, objconn)
        Dim objReader As OleDbDataReader
        objReader = objcmd.ExecuteReader
        If objReader.Read Then
            If objReader.HasRows Then
                ' count(*) always yields one row. The value is concatenated into a String, and
                ' assigning it to the Integer total converts it back to a number.
                total = CStr("" & objReader.Item(0))
            End If
        End If


        ' The reader is closed before its command and connection are released, because an open
        ' reader keeps the connection busy.
        objReader.Close()
        objReader = Nothing
        objcmd.Dispose()
        objcmd = Nothing
        objconn.Close()
        objconn.Dispose()
        objconn = Nothing

        Return total
    End Function
    ''' <summary>
    ''' Uses the same pattern as CountAgency, counting the rows of NewPolicyMaster instead.
    ''' </summary>
    Public Function Countpolicymaster()
        Dim total As Integer = 0
        Dim objconn As New OleDbConnection(strConnAgent)
        If objconn.State = ConnectionState.Closed Then objconn.Open()
        Dim sqlcount As String = "select count(*) from NewPolicyMaster"

        Dim objcmd As New OleDbCommand(sqlcount, objconn)
        Dim objReader As OleDbDataReader
        objReader = objcmd.ExecuteReader
        If objReader.Read Then
            If objReader.HasRows Then
                total = CStr("" & objReader.Item(0))
            End If
        End If


        objReader.Close()
        objReader = Nothing
        objcmd.Dispose()
        objcmd = Nothing
        objconn.Close()
        objconn.Dispose()
        objconn = Nothing

        Return total
    End Function
    ''' <summary>
    ''' Appends agency codes to comboAge in AgencySerial order and selects the first one. Existing
    ''' items are kept, so each call adds to whatever the combo already holds.
    ''' </summary>
    Public Sub FillAgeents(ByVal comboAge As ComboBox)
        ' The count is checked first so that SelectedIndex = 0 is only set when at least one item
        ' will be added. CountAgency uses a separate connection that is already closed when this
        ' one opens.
        If CountAgency() > 0 Then
            Dim objconn As New OleDbConnection(strConnAgent)
            If objconn.State = ConnectionState.Closed Then objconn.Open()
            Dim Comboselect As New OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", objconn)
            Dim objReader As OleDbDataReader = Comboselect.ExecuteReader
            While objReader.Read()
                comboAge.Items.Add(objReader.Item("AgencyCode"))
            End While
            comboAge.SelectedIndex = 0
            objReader.Close()
            objReader = Nothing
            Comboselect.Dispose()
            Comboselect = Nothing
            objconn.Close()
            objconn.Dispose()
            objconn = Nothing
        Else
            ' With an empty AgencyMaster, the single fallback entry "Demo" is added so the combo
            ' still has a selection.
            comboAge.Items.Add("Demo")
            comboAge.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Chooses a Referer header and a target URL from the code in RG(0), with RG(1) to RG(3)
    ''' holding that code's arguments, and then navigates A. Codes 0 and 1 cover the login steps, 2
    ''' to 4 open portal pages, 5, 6 and 12 submit searches, 7 to 10 select pages or policies, and
    ''' 11 opens a policy view.
    ''' </summary>
    Public Sub AP(ByVal A As System.Windows.Forms.WebBrowser, ByVal RG() As String)
        ' Any line that throws is skipped, for example when RG has fewer elements than a code
        ' reads, or when RG(0) cannot be compared with a number. Navigation still happens with
        ' whatever Head and URL hold at that point.
        On Error Resume Next
        Dim URL As String
        Dim Head As String
        Head = ""
        URL = ""
        ' RG(0) is a String, so each test compares it with the number numerically. Each test is
        ' independent, so the order of the blocks does not matter; a code sets Head and URL at
        ' most once each.
        If RG(0) = 0 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/Login/UserLogin.jsp" & vbCrLf
        End If
        If RG(0) = 0 Then
            URL = " https://customer.onlinelic.in/LICEPS/Login/UserLogin.jsp"
        End If
        If RG(0) = 1 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/Login/begin.do" & vbCrLf
        End If
        If RG(0) = 1 Then
            ' Only this code passes its arguments through Uri.EscapeDataString. The date, page and
            ' policy arguments of the other codes go into the query text as given.
            URL = " https://customer.onlinelic.in/LICEPS/Login/secureLogin.do?&%7BactionForm.userName%7D=" & Uri.EscapeDataString("" & RG(1)) & "&%7BactionForm.password%7D=" & Uri.EscapeDataString("" & RG(2)) & "&%7BactionForm.qreply%7D=" & Uri.EscapeDataString("" & RG(3))
        End If
        If RG(0) = 2 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbCrLf
        End If
        If RG(0) = 3 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbCrLf
        End If
        If RG(0) = 4 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbCrLf
        End If
        If RG(0) = 5 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_262016&_pagechange=AgtPolSearch" & vbCrLf
        End If
        If RG(0) = 6 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker" & vbCrLf
        End If
        If RG(0) = 7 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails" & vbCrLf
        End If
        If RG(0) = 8 Then
            Head = "Referer:  https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2" & vbCrLf
        End If
        If RG(0) = 9 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent" & vbCrLf
        End If
        If RG(0) = 10 Then
            Head = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector&_windowLabel=Agent_laps_policy_portlet" & vbCrLf
        End If
        If RG(0) = 2 Then
            URL = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker"
        End If
        If RG(0) = 3 Then
            URL = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtLapsedPolicyDetails"
        End If
        If RG(0) = 4 Then
            URL = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_262016&_pagechange=AgtPolSearch"
        End If
        If RG(0) = 5 Then
            URL = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FgetAgencyCode&_windowLabel=Agnet_Pol_Search_portlet_43_2&Agnet_Pol_Search_portlet_43_2wlw-radio_button_group_key:{actionForm.option}=2&Agnet_Pol_Search_portlet_43_2{actionForm.fromDOC}=" & RG(1) & "&Agnet_Pol_Search_portlet_43_2{actionForm.toDOC}=" & RG(2)
        End If
        If RG(0) = 6 Then
            URL = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent&Agent_policy_tracker_portlet{actionForm.FUPFromDate}=" & RG(1) & "&Agent_policy_tracker_portlet{actionForm.FUPToDate}=" & RG(2) & "&Agent_policy_tracker_portletwlw-radio_button_group_key:{actionForm.radioSelectOption}=F&Agent_policy_tracker_portlet{actionForm.captchaNo}=" & RG(3)
        End If
        ' Builds the same query as code 6 except for the radio option value P instead of F. No
        ' Head branch matches 12, so the request goes out without a Referer.
        If RG(0) = 12 Then
            URL = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent&Agent_policy_tracker_portlet{actionForm.FUPFromDate}=" & RG(1) & "&Agent_policy_tracker_portlet{actionForm.FUPToDate}=" & RG(2) & "&Agent_policy_tracker_portletwlw-radio_button_group_key:{actionForm.radioSelectOption}=P&Agent_policy_tracker_portlet{actionForm.captchaNo}=" & RG(3)
        End If
        If RG(0) = 7 Then
            URL = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FshowPolicyDetails&Agent_laps_policy_portletNetui_Form_39&Agent_laps_policy_portletpolicyNo=" & RG(1)
        End If
        If RG(0) = 8 Then
            URL = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2&Agnet_Pol_Search_portlet_43_2{actionForm.pageSelect}=G&Agnet_Pol_Search_portlet_43_2{actionForm.goToPage}=" & RG(1)
        End If
        If RG(0) = 9 Then
            URL = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet{actionForm.pageSelect}=G&Agent_laps_policy_portlet{actionForm.goToPage}=" & RG(1)
        End If
        If RG(0) = 10 Then
            URL = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet{actionForm.pageSelect}=G&Agent_policy_tracker_portlet{actionForm.goToPage}=" & RG(1)
        End If

        If RG(0) = 11 Then
            ' For code 11, RG(2) supplies the path appended to the host for the Referer, and RG(1)
            ' supplies the query value.
            Head = "Referer: https://customer.onlinelic.in" & RG(2) & vbCrLf
        End If
        If RG(0) = 11 Then
            URL = "https://customer.onlinelic.in/LICEPS/portlets/util/polView/showPolData.do?&%7BactionForm.qreply%7D=" & RG(1)
        End If
        On Error Resume Next
        ' Each header line in Head must end with CRLF for the browser to take it. When no case
        ' matched, URL is still empty. The portal's host is the PortalUrl setting (X.PortalBase).
        URL = URL.Replace("https://customer.onlinelic.in", X.PortalBase())
        Head = Head.Replace("https://customer.onlinelic.in", X.PortalBase())
        ' Passing Nothing as post data makes this a GET request. The header string is sent in
        ' addition to the browser's own headers.
        A.Navigate(URL, "_self", Nothing, Head)
    End Sub
    ''' <summary>
    ''' Divides Mat by the rate that Maxrt lists for Term and rounds the result up to the next
    ''' multiple of 5000. Term must index both tables (0 to 57). Entries 0 to 4 hold a zero rate and
    ''' an empty sum.
    ''' </summary>
    Public Function P149(ByVal Term As Integer, ByVal Mat As Integer)
        Dim Maxrt() As String = {"0", "0", "0", "0", "0", "1.18", "1.216", "1.252", "1.288", "1.324", "1.36", "1.429", "1.468", "1.507", "1.546", "1.585", "1.688", "1.731", "1.774", "1.817", "1.86", "1.987", "2.034", "2.081", "2.128", "2.175", "2.222", "2.269", "2.316", "2.363", "2.41", "2.457", "2.504", "2.551", "2.598", "2.645", "2.692", "2.739", "2.786", "2.833", "2.88", "2.927", "2.974", "3.021", "3.068", "3.115", "3.162", "3.209", "3.256", "3.303", "3.35", "3.397", "3.444", "3.491", "3.538", "3.585", "3.632", "3.679"}
        Dim BasicSum() As String = {"", "", "", "", "", "120000", "125000", "125000", "130000", "135000", "140000", "145000", "150000", "150000", "155000", "160000", "170000", "175000", "180000", "185000", "190000", "200000", "205000", "210000", "215000", "220000", "225000", "230000", "235000", "240000", "245000", "245000", "250000", "255000", "260000", "265000", "270000", "275000", "280000", "285000", "290000", "295000", "300000", "305000", "310000", "315000", "320000", "320000", "325000", "330000", "335000", "340000", "345000", "350000", "355000", "360000", "365000", "370000"}
        ' Assigning the Double quotient to an Integer rounds it. For Term 5 and Mat 100000, 100000
        ' / 1.18 = 84745.76, which rounds to 84746. DivRem then gives 16 with remainder 4746, so
        ' the result is (16 + 1) * 5000 = 85000.
        Dim Per As Integer = Mat / Val(Maxrt(Term))
        Dim Re As Integer
        Per = Math.DivRem(Per, 5000, Re)
        If (Re > 0) Then
            Per = (Per + 1) * 5000
        Else
            Per = Per * 5000
        End If
        ' When Mat is below the BasicSum entry for Term, that entry is shown in a message box. The
        ' computed value is still returned.
        If Mat < Val(BasicSum(Term)) Then
            Dim o As Double
            o = Val(BasicSum(Term))
            MsgBox(o)
        End If
        Return Per
    End Function
    Public Sub Back(ByVal A As System.Windows.Forms.WebBrowser)
        A.Navigate(X.PortalBase() & "/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fcustomer%2FPolicyStatusView%2FprocessBackButton")
    End Sub
    ''' <summary>
    ''' Computes what is owed on an overdue premium as of CalDate: how many installments are due
    ''' since FUPDate (InsPd), the interest on them (LateFee_val), premium plus interest (Total),
    ''' and the last date that amount stays valid (ValidUpto). All results are returned as strings
    ''' through the ByRef arguments.
    ''' </summary>
    Public Sub NEWLATEFEE(ByVal Plan As String, ByVal Percent As String, ByVal Mode As String, ByVal CalDate As String, ByVal FUPDate As String, ByVal PremAmt As String, ByRef ValidUpto As String, ByRef InsPd As String, ByRef LateFee_val As String, ByRef Total As String)
        ' Only the first letter of Mode is used, so any mode name starting with S, such as SSS,
        ' takes the all-zero exit below.
        Mode = Mid(Mode, 1, 1)
        'THE PROGRAM IS CALCULATED THE VALID UP TO DATE BASED ON THE VIEW
        If Mode = "S" Then
            ValidUpto = "00/00/0000"
            InsPd = "0"
            LateFee_val = "0"
            Total = "0"
            Exit Sub
        End If
        Dim dl As Double
        Dim InterestPerc As Double
        Dim LateFee As String
        Dim ValidTo As String
        Dim NorAmt As String
        Dim TotalAmt As String
        Dim LC As Integer
        Dim nr As Long
        ValidTo = "00/00/0000"
        LateFee = "1"
        NorAmt = "0"
        TotalAmt = "0"
        dl = 0
        Dim FUP_Divided_By_5 As Boolean = False
        Dim SP_Plan_with_Loan As Boolean = False
        Dim TotalInterest As Double
        Dim Number As Double
        Dim nMonths As Double
        Dim l1, l2, l3 As Long
        Dim diffDate As diff
        Dim tmpAmt As Double
        Try
            ' Every branch copies Percent into InterestPerc. Plan 902 also sets SP_Plan_with_Loan,
            ' which the next test turns into a zero interest rate, so only plan 902 ends up with
            ' no interest.
            Select Case Plan
                Case "140", "172", "173", "180", "181", "187", "188", "901", "191", "193", "194", "197"
                    InterestPerc = Percent
                    FUP_Divided_By_5 = True
                Case "902"
                    InterestPerc = Percent
                    FUP_Divided_By_5 = True
                    SP_Plan_with_Loan = True
                Case Else
                    InterestPerc = Percent
                    FUP_Divided_By_5 = True
            End Select
            If SP_Plan_with_Loan = True OrElse FUP_Divided_By_5 = False Then
                SP_Plan_with_Loan = False
                InterestPerc = 0
            End If
            FUP_Divided_By_5 = False

            diffDate = MyDateDiff(CalDate, FUPDate)
            l1 = diffDate.years
            l2 = diffDate.months
            l3 = diffDate.days
            ' Counts whole months from FUPDate to CalDate, with more than 14 leftover days
            ' counting as one more month. For example, 1 year, 2 months and 20 days gives 12 + 2 +
            ' 1 = 15.
            TotalInterest = (l1 * 12) + l2 + IIf(l3 > 14, 1, 0)

            ' When more than 60 months have passed, the rate is 12 whatever Percent was.
            If TotalInterest > 60 Then
                InterestPerc = 12
            End If
            Dim p_ValidUpto As Date
            Dim p_CalDate As Date
            p_ValidUpto = ConvertDate(FUPDate)
            p_CalDate = ConvertDate(CalDate)
            ' nr is the number of months between installments: Y is 12, H is 6, Q is 3, and every
            ' other mode is 1.
            Select Case Mode
                Case "Y"
                    nr = 12
                Case "H"
                    nr = 6
                Case "Q"
                    nr = 3
                Case Else
                    nr = 1
            End Select
            LC = 0
            tmpAmt = 0
            ' And binds tighter than Or. As a result, Mode M on its own, or plan 153, 164 or 177
            ' on its own, makes the inner test True and sends control to the late-fee branch
            ' whatever the dates are. Only when every term is False does the grace branch run.
            If Not (Not Mode = "M" And Not Mode = "E" And p_CalDate > DateAdd("d", 30, p_ValidUpto) Or _
                Mode = "M" Or Mode = "E" And ConvertDate(CalDate) > DateAdd("d", 15, p_ValidUpto) Or _
                Plan = "153" Or Plan = "164" Or Plan = "177" Or Plan = "190" And p_CalDate > DateAdd("d", 15, p_ValidUpto)) Then
                ' Inside the grace period one installment is due with no interest. Validity ends
                ' 30 days after FUPDate, or 15 days for modes M and E.
                LC = 1
                NorAmt = 0
                If Not Mode = "M" And Not Mode = "E" Then
                    ValidTo = DateAdd("d", 30, FUPDate)
                ElseIf Mode = "M" Or Mode = "E" Then
                    ValidTo = DateAdd("d", 15, FUPDate)
                End If
            Else
                ' Each pass charges one installment that fell due on or before CalDate. The
                ' premium grows for the months from its due date to CalDate, compounded every six
                ' months at InterestPerc per year.
                While p_ValidUpto <= p_CalDate
                    LC = LC + 1
                    diffDate = MyDateDiff(p_CalDate, Format(p_ValidUpto, "dd/MM/yyyy"))
                    l1 = diffDate.years
                    l2 = diffDate.months
                    l3 = diffDate.days
                    TotalInterest = (l1 * 12) + l2 + IIf(l3 > 14, 1, 0)
                    tmpAmt = Val(PremAmt)
                    Dim n0f_6_chunk_forlatefee As Double
                    Dim Counter_chunk6 As Double
                    ' Gives the number of extra six-month chunks. The Do loop always runs at least
                    ' once, and a zero-month delay adds nothing, because its only chunk has Number
                    ' = 0.
                    n0f_6_chunk_forlatefee = CLng(TotalInterest - 1) / 6
                    Counter_chunk6 = 0
                    ' Example with 8 months, a rate of 9 and a premium of 1000. The limit is 7/6 =
                    ' 1.17. Chunk 1 covers 6 months: 1000 + 1000 * 9 * 0.5 / 100 = 1045. Chunk 2
                    ' covers 2 months: 1045 + 1045 * 9 * (2/12) / 100 = 1060.68. The counter then
                    ' reaches 2 and the loop stops.
                    Do
                        If (Counter_chunk6 + 1) * 6 > TotalInterest Then
                            Number = TotalInterest - (Counter_chunk6 * 6)
                        Else
                            Number = 6
                        End If
                        Number = Number / 12
                        tmpAmt = tmpAmt + ((tmpAmt * InterestPerc * Number) / 100)
                        Counter_chunk6 = Counter_chunk6 + 1
                    Loop Until Counter_chunk6 > n0f_6_chunk_forlatefee
                    dl = dl + tmpAmt
                    ' Each due date is computed from the original FUPDate as nr * LC months ahead.
                    ' Adding months step by step could drift the day, for example after a 31st is
                    ' clipped to a shorter month.
                    p_ValidUpto = DateAdd("m", nr * LC, ConvertDate(FUPDate))
                End While
                ' InsPd is the number of installments charged. LateFee_val is the interest alone
                ' (the total minus LC premiums), and Total is premium plus interest, both rounded
                ' to whole units.
                LateFee = LC
                NorAmt = Math.Round(dl - (Val(PremAmt) * LC), 0)
                TotalAmt = Math.Round(dl, 0)

                ' Finds the last day on which the last installment's month count stays the same.
                ' CalDate is stepped forward one day at a time until the rounded month count
                ' grows. For example, with a due date of 10/01 and CalDate 20/03 the count is 2;
                ' on 25/03 there are 15 leftover days, the count becomes 3, and ValidTo is 24/03.
                nMonths = TotalInterest
                p_ValidUpto = DateAdd("m", nr * (LC - 1), ConvertDate(FUPDate))
                p_CalDate = ConvertDate(CalDate)
                Do
                    p_CalDate = DateAdd("d", 1, p_CalDate)
                    diffDate = MyDateDiff(Format(p_CalDate, "dd/MM/yyyy"), Format(p_ValidUpto, "dd/MM/yyyy"))
                    l1 = diffDate.years
                    l2 = diffDate.months
                    l3 = diffDate.days
                    TotalInterest = (l1 * 12) + l2 + IIf(l3 > 14, 1, 0)
                Loop While TotalInterest <= nMonths
                ValidTo = DateAdd("d", -1, p_CalDate)
            End If
            ' The ByRef outputs are written here. After any exception the catch below sets iserror
            ' and empties them, which callers read as nothing computed.
            ValidUpto = ValidTo
            InsPd = LateFee
            LateFee_val = NorAmt
            Total = TotalAmt
        Catch ex As Exception
            iserror = True
            errormsg = ex.Message
            ValidUpto = ""
            InsPd = ""
            LateFee_val = ""
            Total = ""
        End Try
    End Sub
    '---GETTING DIFFERENCE AMONG TWO DATES---
    Public Structure diff
        ''' <summary>
        ''' Holds one difference split into whole years, then whole months, then leftover days. The
        ''' days value stays below one month.
        ''' </summary>
        Dim years As Double
        Dim months As Double
        Dim days As Double
    End Structure
    'THIS SUB IS CALCULATES THE DIFFERENCE BETWEEN TWO DATES.
    Public Function MyDateDiff(ByVal date1 As String, ByVal date2 As String) As diff
        Dim diff As New diff
        Dim p_date1 As Date
        Dim p_date2 As Date
        Dim yeardiff, monthdiff, daysdiff As Long

        Try
            ' Both this call and the ConvertDate calls below reset iserror. Only an error raised
            ' inside this function remains set when it returns.
            clearerror()
            p_date1 = ConvertDate(date1)
            p_date2 = ConvertDate(date2)

            yeardiff = 0
            monthdiff = 0
            daysdiff = 0
            Dim temp_date1 As Date = p_date1
            Dim temp_date2 As Date = p_date2

            'while loop is to calculate the number of year between two dates.
            While temp_date2 <= temp_date1
                temp_date2 = DateAdd("yyyy", 1, temp_date2)
                yeardiff = yeardiff + 1
            End While

            ' The loop counts one step past date1, so one is taken off. Equal dates give 0 years,
            ' 0 months and 0 days.
            diff.years = yeardiff - 1
            p_date2 = DateAdd("yyyy", diff.years, p_date2)
            temp_date1 = p_date1
            temp_date2 = p_date2
            'while loop is to calculate the number of month between two dates.
            While temp_date2 <= temp_date1
                temp_date2 = DateAdd("m", 1, temp_date2)
                monthdiff = monthdiff + 1
            End While

            diff.months = monthdiff - 1
            p_date2 = DateAdd("m", diff.months, p_date2)
            temp_date1 = p_date1
            temp_date2 = p_date2
            'while loop is to calculate the number of days between two dates.
            While temp_date2 <= temp_date1
                temp_date2 = DateAdd("d", 1, temp_date2)
                daysdiff = daysdiff + 1
            End While

            ' Example: date1 20/03/2024 and date2 10/01/2024 give 0 years, then 2 months to 10/03,
            ' then days from 10 to 20 counted as 11 steps minus 1, which is 10.
            diff.days = daysdiff - 1
            p_date2 = DateAdd("d", diff.days, p_date2)
            MyDateDiff = diff
        Catch ex As Exception
            iserror = True
            errormsg = ex.Message
            MyDateDiff = diff
        End Try
    End Function
    'THIS SUB IS EMPTY THE ERROR VARIABLES.
    Public Sub clearerror()
        Try
            iserror = False
            errormsg = ""
        Catch ex As Exception
        End Try
    End Sub
    'THIS FUNCTION CONVERTS A DD/MM/YYYY STRING TO A DATE
    Public Function ConvertDate(ByVal dt As String) As Date
        'validating the date string
        Try
            clearerror()
            ' If the string fails validation, ConvertDate is never assigned and returns the
            ' default Date value, with no error flag set.
            If IsDDMMYYYY(dt) Then
                ' The substrings for year, month and day are converted to numbers implicitly, as
                ' DateSerial takes year, month and day in that order.
                ConvertDate = DateSerial(Mid(dt, 7, 4), Mid(dt, 4, 2), Mid(dt, 1, 2))
            End If
        Catch ex As Exception
            iserror = True
            errormsg = ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Returns True only for a 10-character string with slashes at positions 3 and 6, numeric day,
    ''' month and year parts, a year inside lYear to hYear, and a day that exists in that month.
    ''' </summary>
    Public Function IsDDMMYYYY(ByVal dt As String, Optional ByVal lYear As Integer = Nothing, Optional ByVal hYear As Integer = Nothing, Optional ByVal check As Boolean = Nothing, Optional ByVal days As Long = 395) As Boolean
        'is the string argument of the wrong length. if so then return False
        Dim nHaveError As Boolean = False
        'By Dafault value of any variable is null or Nothing if that variable is not assigned any value.
        Dim nDay As Integer
        Dim nMonth As Integer
        Dim nYear As Integer
        Dim nIsLeap As Boolean
        Try
            clearerror()
            ' Optional Integer values default to 0, so passing 0 explicitly also selects the
            ' default range of 1900 to 3000.
            If lYear = Nothing Then lYear = 1900
            If hYear = Nothing Then hYear = 3000
            If Len(dt) <> 10 Then
                Return False
            End If
            'user checking for the proper formate like dd/mm/yyyy
            ' third and six charctor must have "/"
            If Mid$(dt, 3, 1) <> "/" Or Mid$(dt, 6, 1) <> "/" Then
                Return False
            End If
            ' Non numeric format should not allow to do like(01/01/aoev).
            If Not (IsNumeric(Left$(dt, 2)) And _
                    IsNumeric(Mid$(dt, 4, 2)) And _
                    IsNumeric(Right$(dt, 4))) Then
                Return False
            End If
            'converting the dd/mm/yyyy formate
            ' rising on the user defined year range
            nDay = Left(dt, 2)
            nMonth = Mid$(dt, 4, 2)
            nYear = Right$(dt, 4)
            ' Both limits are inclusive.
            If (nYear < lYear Or nYear > hYear) Then
                Return False
            End If
            'Are you really a valid month ?
            If nMonth < 1 Or nMonth > 12 Then
                Return False
            End If
            'take account of leap years for checking for proper day
            Select Case nMonth
                Case 1, 3, 5, 7, 8, 10, 12 '31 Days
                    If nDay < 1 Or nDay > 31 Then
                        IsDDMMYYYY = False
                        nHaveError = True
                    End If
                Case 2
                    'is this a leap year ?
                    'as you know any leap year must have 2/29 but most imortant
                    'thing to consider is the faun year and the leap year.
                    nIsLeap = False
                    ' Years divisible by 4 are leap years unless divisible by 100, and those are
                    ' leap years again when divisible by 400. So 29/02/2000 passes and 29/02/1900
                    ' fails.
                    If nYear Mod 4 = 0 Then
                        If Not (nYear Mod 100 = 0) Then
                            nIsLeap = True
                        ElseIf nYear Mod 400 = 0 Then
                            nIsLeap = True
                        End If
                    End If
                    If Not nIsLeap Then
                        If nDay < 1 Or nDay > 28 Then
                            IsDDMMYYYY = False
                            nHaveError = True
                        End If
                    ElseIf nDay < 1 Or nDay > 29 Then
                        IsDDMMYYYY = False
                        nHaveError = True
                    End If
                Case 4, 6, 9, 11 '30 Days
                    If nDay < 1 Or nDay > 30 Then
                        IsDDMMYYYY = False
                        nHaveError = True
                    End If
            End Select

            ' When a day check failed, control falls through without a Return and the function's
            ' value is False.
            If (Not nHaveError) Then
                Return True
            End If
        Catch ex As Exception
            iserror = True
            errormsg = ex.Message
            Return False
        End Try
        nHaveError = False
    End Function

    '''''Backdateing card(101)
    Function backdating(ByVal CalcDate As String, ByVal year_val As String, ByVal Plan As String, ByVal Mode As String, ByVal Prem As String) As Double()
        '<year_val>Disbursal</year_val>
        Dim PDT As Double()
        ' Computes interest for a policy dated back to year_val, with both dates in dd/mm/yyyy
        ' form. It returns an array of four Doubles: the number of installments, the interest, an
        ' unused slot left at 0, and the rounded total of premiums plus interest. Nothing is
        ' returned when the plan or mode is not handled, when year_val falls outside CalcDate's
        ' financial year, or when anything throws.
        Dim dsPlan As DataSet
        dsPlan = New DataSet
        Dim strSql As String
        Dim objDa As OleDbDataAdapter
        Dim i, nCount As Integer
        Dim month_val As Long
        Dim FUP_Month_val, FUP_Month_val1 As Long
        Dim eff_date As Date
        Dim CalcDate_date As Date
        Dim diffdate1 As Long
        Dim Principal_Ad As Double
        Dim diffDate22 As diff
        Dim l5 As Long
        Dim l7 As Long
        Dim l8 As Long
        Dim nv As Double

        Try
            clearerror()
            ' Gives the starting year of the April-to-March year that contains CalcDate. For
            ' CalcDate 15/02/2024 it is 2023, so year_val must lie between 01/04/2023 and
            ' 31/03/2024.
            FUP_Month_val1 = IIf(Month(ConvertDate(CalcDate)) <= 3, Year(ConvertDate(CalcDate)) - 1, Year(ConvertDate(CalcDate)))
            FUP_Month_val = FUP_Month_val1 + 1
            If ConvertDate(year_val) < ConvertDate("01/04/" & FUP_Month_val1) Or ConvertDate(year_val) > ConvertDate("31/03/" & FUP_Month_val) Then
                backdating = PDT
                Exit Function
            End If

            ' Both strings are read as dd/mm/yyyy by ConvertDate.
            eff_date = ConvertDate(year_val)
            CalcDate_date = ConvertDate(CalcDate)
            diffdate1 = 0
            Principal_Ad = 0

            ' One pass handles each installment date from year_val up to CalcDate. diffdate1
            ' counts those installments, and nv holds the time from that installment to CalcDate,
            ' using the same more-than-14-days rounding as NEWLATEFEE.
            While eff_date <= ConvertDate(CalcDate)
                diffdate1 = diffdate1 + 1
                diffDate22 = MyDateDiff(CalcDate, Format(eff_date, "dd/MM/yyyy"))
                l5 = diffDate22.years
                l7 = diffDate22.months
                l8 = diffDate22.days
                nv = (l5 * 12) + l7 + IIf(l8 > 14, 1, 0)
                Select Case Val(Plan)
                    ' For these plans one month is taken off the count. Plans 47 and 48 in Single
                    ' mode use a plain day count instead.
                    Case 2, 3, 5, 11, 14, 18, 27, 41, 43, 47, 48, 50, 52, 58, 75, 88, 89, 90, 91, 93, 95, 101, 102, 103, 104, 105, 106, 107, 108, 109, 114, 121, 131, 133, 143, 149, 150, 151, 152, 153, 154, 155, 156, 157, 158, 159, 160, 162, 164, 165, 167, 168, 169, 174, 175, 179, 184, 185, 192
                        If Val(Plan) = 47 Or Val(Plan) = 48 Then
                            If Mode <> "Single" Then
                                nv = nv - 1
                            Else
                                nv = DateDiff("d", eff_date, ConvertDate(CalcDate))
                            End If
                        Else
                            nv = nv - 1
                        End If
                    ' Plans 147 and 148 accept no Single mode. For other modes, 15 days are taken
                    ' off the difference, borrowing 30 days from months and 12 months from years
                    ' as needed. For example, 2 months 10 days becomes 1 month 25 days, and nv
                    ' becomes 1 + 1 = 2.
                    Case 147, 148
                        If Mode = "Single" Then
                            backdating = PDT
                            Exit Function
                        Else
                            diffDate22.days = diffDate22.days - 15
                            If diffDate22.days < 0 Then
                                diffDate22.days = diffDate22.days + 30
                                diffDate22.months = diffDate22.months - 1
                            End If
                            If diffDate22.months < 0 Then
                                diffDate22.months = diffDate22.months + 12
                                diffDate22.years = diffDate22.years - 1
                            End If
                            l5 = diffDate22.years
                            l7 = diffDate22.months
                            l8 = diffDate22.days
                            nv = (l5 * 12) + l7 + IIf(l8 > 14, 1, 0)
                        End If
                    ' These plans accept Single mode only, and nv becomes a count of days.
                    Case 7, 8, 135, 136, 166, 171
                        If Mode <> "Single" Then
                            backdating = PDT
                            Exit Function
                        Else
                            nv = DateDiff("d", eff_date, ConvertDate(CalcDate))
                        End If
                    Case Else
                        backdating = PDT
                        Exit Function
                End Select
                ' Negative counts are clamped to zero before any interest is computed.
                nv = IIf(nv > 0, nv, 0)

                ' The BackDate rows for the plan, excluding pflag D, are loaded on the first pass
                ' only and reused on every later pass and in the minimum check.
                If diffdate1 = 1 Then
                    month_val = Month(eff_date)
                    strSql = "select BDInt, BDLean, BDMin from BackDate where plan=? and pflag <>'D'"
                    objDa = New OleDbDataAdapter(strSql, m.strConnAgent)
                    objDa.SelectCommand.Parameters.AddWithValue("@plan", Val(Plan))
                    objDa.Fill(dsPlan, "rstPlan")
                    If dsPlan.Tables("rstPlan").Rows.Count <> 0 Then
                        For i = 0 To dsPlan.Tables("rstPlan").Rows.Count - 1
                            ' For non-single modes whose row has BDLean set, two months are taken
                            ' off when the first installment falls in April, May, July or August.
                            ' This applies only to that first installment.
                            If Not Mode = "Single" And dsPlan.Tables("rstPlan").Rows(i)("BDLean") = True And (month_val = 4 Or month_val = 5 Or month_val = 7 Or month_val = 8) Then
                                nv = nv - 2
                                nv = IIf(nv > 0, nv, 0)
                            End If
                        Next
                    End If
                End If

                ' BDInt is treated as a yearly percentage. Month counts divide by 1200, and day
                ' counts divide by 36500 (or by 365 and then by 100). For example, a premium of
                ' 1000 at 9 over 4 months adds 1000 * 9 * 4 / 1200 = 30.
                Select Case Val(Plan)
                    Case 47, 48
                        For i = 0 To dsPlan.Tables("rstPlan").Rows.Count - 1
                            If Mode <> "Single" Then
                                Principal_Ad = Principal_Ad + Val(Prem) * dsPlan.Tables("rstPlan").Rows(i)("BDInt") * nv / 1200
                            Else
                                Principal_Ad = Principal_Ad + Val(Prem) * dsPlan.Tables("rstPlan").Rows(i)("BDInt") * (nv / 365) / 100
                            End If
                        Next
                    Case 7, 8, 135, 136, 166, 171
                        For i = 0 To dsPlan.Tables("rstPlan").Rows.Count - 1
                            Principal_Ad = Principal_Ad + Val(Prem) * dsPlan.Tables("rstPlan").Rows(i)("BDInt") * nv / 36500
                        Next
                    Case Else
                        For i = 0 To dsPlan.Tables("rstPlan").Rows.Count - 1
                            Principal_Ad = Principal_Ad + Val(Prem) * dsPlan.Tables("rstPlan").Rows(i)("BDInt") * nv / 1200
                        Next
                End Select

                ' Only these mode names move eff_date forward. Single stops after its first
                ' installment.
                Select Case Mode
                    Case "Yearly"
                        eff_date = DateAdd("m", 12, eff_date)
                    Case "Half Yearly"
                        eff_date = DateAdd("m", 6, eff_date)
                    Case "Quarterly"
                        eff_date = DateAdd("m", 3, eff_date)
                    Case "Monthly", "SSS", "Monthly (ECS)"
                        eff_date = DateAdd("m", 1, eff_date)
                    Case "Single"
                        Exit While
                End Select
            End While

            ' The interest is raised to each row's bdmin and then rounded. With no BackDate rows,
            ' Rows(0) throws and the Catch returns Nothing.
            nCount = dsPlan.Tables("rstPlan").Rows.Count - 1
            i = 0
            Do
                Principal_Ad = Math.Round(IIf(Principal_Ad < dsPlan.Tables("rstPlan").Rows(i)("bdmin"), dsPlan.Tables("rstPlan").Rows(i)("bdmin"), Principal_Ad), 0)
                i = i + 1
            Loop While i <= nCount
            ' ReDim PDT(3) creates four slots, indexed 0 to 3. Slot 2 is never set and stays 0.
            ReDim PDT(3)
            PDT(0) = diffdate1
            PDT(1) = Principal_Ad
            PDT(3) = Math.Round(Val(Prem) * diffdate1 + Principal_Ad, 0)
            backdating = PDT
        Catch ex As Exception
            ' PDT is still Nothing unless the exception happened after the ReDim, so callers must
            ' check the result for Nothing.
            backdating = PDT
        End Try
    End Function
End Module
End Namespace
