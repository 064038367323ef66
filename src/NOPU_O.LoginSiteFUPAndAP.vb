' Drives an embedded WebBrowser through a web portal by turning a numeric action code into a URL
' and Referer header and then navigating to it. FirstImage, NextImage and LoginSiteFUP each run a
' fixed sequence of AP calls, and each call is followed by waitplease on the same browser before
' the next step. Steps 0 and 1 load and submit the login page, and the later codes reach search,
' tracker, paging, captcha and policy-detail pages. DataInsertInDataBase is separate from
' navigation: it stores one policy row and a matching customer row through OleDb unless
' FindIfPolicyMasterExists reports the policy already stored.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Windows.Forms.WebBrowser
Imports System.Drawing.Printing

Partial Public Class NOPU_O
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used as the entire Referer value for action 103, so it must hold the page address before AP
    ''' is called with code 103.
    ''' </summary>
    Public HeaderText As String
    ''' <summary>
    ''' Connection string opened separately for each of the two inserts in DataInsertInDataBase; it
    ''' is read from m once, when the form instance is created.
    ''' </summary>
    Public strConnAgent As String = m.strConnAgent
    ''' <summary>
    ''' Its text is sent as the password argument (RG(2)) of action 1 in both login sequences.
    ''' </summary>
    Friend WithEvents AgentPass As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' Stepped once per DataInsertInDataBase call and shown only while an insert is in progress.
    ''' </summary>
    Friend WithEvents PB01 As System.Windows.Forms.ProgressBar

    '===============1st Image Start=================
    Private Sub FirstImage()
        ' Order matters: login page (0), login submit (1), then 13 and 14, so the policy-detail
        ' request follows the submitted login in the same browser.
        AP(WebBrowser1, {0})
        waitplease(WebBrowser1)
        ' Action 1 reads RG(1) as agency, RG(2) as password and RG(3) as AnsQ; these are escaped
        ' into the login URL.
        AP(WebBrowser1, {1, txtAgency.Text, AgentPass.Text, AnsQ})
        waitplease(WebBrowser1)
        AP(WebBrowser1, {13})
        waitplease(WebBrowser1)
        ' Action 14 appends PolicyNumber unescaped to the policy-detail URL.
        AP(WebBrowser1, {14, PolicyNumber})
        waitplease(WebBrowser1)
    End Sub
    '===============1st Image End=================

    '===============Next Image Start=================
    Private Sub NextImage()
        ' Repeats only the final step of FirstImage, so it expects WebBrowser1 to have already run
        ' the login steps.
        AP(WebBrowser1, {14, PolicyNumber})
        waitplease(WebBrowser1)
    End Sub
    '===============Next Image End=================

    '===============Login Start=================
    Private Sub LoginSiteFUP()
        ' Runs on WebBrowser2 and uses the same login steps as FirstImage, then goes to the
        ' tracker page (31) and the captcha image (32).
        AP(WebBrowser2, {0})
        waitplease(WebBrowser2)
        AP(WebBrowser2, {1, txtAgency.Text, AgentPass.Text, AnsQ})
        waitplease(WebBrowser2)
        AP(WebBrowser2, {31})
        waitplease(WebBrowser2)
        ' Action 32 points the browser at the captcha image URL, so after this sequence
        ' WebBrowser2 shows that image.
        AP(WebBrowser2, {32})
        waitplease(WebBrowser2)
    End Sub
    '===============Login End=================

    '===============Mehtod Start=================

    Public Overloads Sub AP(ByVal A As WebBrowser, ByVal ParamArray RG As Object())
        ' RG(0) is the action code and later elements are its arguments; under late binding each
        ' If compares the Object to an integer, and any unlisted code leaves both URL and header
        ' empty.
        Dim BArg As Byte()
        Dim ASCIIArg As System.Text.Encoding
        Dim ReferAd1 As String = ""
        Dim MainHeader As String
        MainHeader = ""

        ' Codes 2–10 only choose a Referer line here; their target URLs are set in the block
        ' below, so each code needs an entry in both blocks.
        If RG(0) = 2 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        If RG(0) = 3 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        If RG(0) = 4 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        If RG(0) = 5 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_262016&_pagechange=AgtPolSearch" & vbNewLine
        If RG(0) = 6 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker" & vbNewLine
        If RG(0) = 7 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails" & vbNewLine
        If RG(0) = 8 Then MainHeader = "Referer:  https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2" & vbNewLine
        If RG(0) = 9 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent" & vbNewLine
        If RG(0) = 10 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector&_windowLabel=Agent_laps_policy_portlet" & vbNewLine

        ' Each If tests one code, so at most one URL assignment in this chain takes effect for any
        ' call.
        If RG(0) = 2 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker"
        If RG(0) = 3 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtLapsedPolicyDetails"
        If RG(0) = 4 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolSearch"
        ' Action 5 expects RG(1) and RG(2) as the from and to range values; they are concatenated
        ' as given, without escaping.
        If RG(0) = 5 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FgetAgencyCode" & _
                "&_windowLabel=Agnet_Pol_Search_portlet_43_2" & _
                "&Agnet_Pol_Search_portlet_43_2wlw-radio_button_group_key:{actionForm.option}=2" & _
                "&Agnet_Pol_Search_portlet_43_2{actionForm.fromDOC}=" & RG(1) & _
                "&Agnet_Pol_Search_portlet_43_2{actionForm.toDOC}=" & RG(2)

        ' Actions 6 and 12 build the same tracker query and differ only in radioSelectOption, F
        ' for 6 and P for 12; RG(3) is the captcha number.
        If RG(0) = 6 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent" & _
                "&Agent_policy_tracker_portlet{actionForm.FUPFromDate}=" & RG(1) & _
                "&Agent_policy_tracker_portlet{actionForm.FUPToDate}=" & RG(2) & _
                "&Agent_policy_tracker_portletwlw-radio_button_group_key:{actionForm.radioSelectOption}=F" & _
                "&Agent_policy_tracker_portlet{actionForm.captchaNo}=" & RG(3)

        If RG(0) = 12 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent" & _
                "&Agent_policy_tracker_portlet{actionForm.FUPFromDate}=" & RG(1) & _
                "&Agent_policy_tracker_portlet{actionForm.FUPToDate}=" & RG(2) & _
                "&Agent_policy_tracker_portletwlw-radio_button_group_key:{actionForm.radioSelectOption}=P" & _
                "&Agent_policy_tracker_portlet{actionForm.captchaNo}=" & RG(3)

        If RG(0) = 7 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FshowPolicyDetails&Agent_laps_policy_portletNetui_Form_39&Agent_laps_policy_portletpolicyNo=" & RG(1)
        ' Codes 8, 9 and 10 request a page number RG(1) from three different portlets; for example
        ' {10, 3} produces goToPage=3.
        If RG(0) = 8 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2&Agnet_Pol_Search_portlet_43_2{actionForm.pageSelect}=G&Agnet_Pol_Search_portlet_43_2{actionForm.goToPage}=" & RG(1)
        If RG(0) = 9 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet{actionForm.pageSelect}=G&Agent_laps_policy_portlet{actionForm.goToPage}=" & RG(1)
        If RG(0) = 10 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet{actionForm.pageSelect}=G&Agent_policy_tracker_portlet{actionForm.goToPage}=" & RG(1)
        ' Action 11 takes RG(2) as a path appended to the host to form the Referer, and RG(1) as
        ' the qreply value in the URL.
        If RG(0) = 11 Then MainHeader = "Referer: https://customer.onlinelic.in" & RG(2) & vbNewLine
        If RG(0) = 11 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/portlets/util/polView/showPolData.do?&%7BactionForm.qreply%7D=" & RG(1)
        If RG(0) = 13 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        If RG(0) = 13 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails"
        If RG(0) = 14 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails" & vbNewLine
        If RG(0) = 14 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FshowPolicyDetails&Agent_laps_policy_portletpolicyNo=" & RG(1)

        ' Codes 0 and 1 are tested after the others, but because every code's If lines are
        ' exclusive, their position in the chain does not change the result.
        If RG(0) = 0 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/Login/UserLogin.jsp" & vbNewLine
        If RG(0) = 0 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/Login/UserLogin.jsp"
        If RG(0) = 1 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/Login/begin.do" & vbNewLine
        ' Prefixing "" turns a Nothing argument into an empty string before escaping; a value such
        ' as "a b&c" becomes "a%20b%26c", so it cannot break the query.
        If RG(0) = 1 Then ReferAd1 = " https://customer.onlinelic.in/LICEPS/Login/secureLogin.do?&%7BactionForm.userName%7D=" & Uri.EscapeDataString("" & RG(1)) & "&%7BactionForm.password%7D=" & Uri.EscapeDataString("" & RG(2)) & "&%7BactionForm.qreply%7D=" & Uri.EscapeDataString("" & RG(3))

        'FUP
        If RG(0) = 31 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        ' The FUP tracker steps 31 and 32 build their Referer without a trailing line break,
        ' unlike codes 0–14.
        If RG(0) = 31 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolicyTracker"
        If RG(0) = 32 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolicyTracker"
        If RG(0) = 32 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/Captcha.jpeg"

        If RG(0) = 24 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=DO_Agent_portlet_46_2&_cuid=RC_t_884040&_pagechange=DEv_Officer_Agent_Policy_Tracker"
        ' Codes 24 and 34 send the same fields as 6 but with the braces and colon already
        ' percent-encoded (%7B, %7D, %3A); 24 targets the DevOfficerHome path.
        If RG(0) = 24 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=agentPolicyTrackerPortlet_1&agentPolicyTrackerPortlet_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent" & _
                "&agentPolicyTrackerPortlet_1%7BactionForm.FUPFromDate%7D=" & RG(1) & _
                "&agentPolicyTrackerPortlet_1%7BactionForm.FUPToDate%7D=" & RG(2) & _
                "&agentPolicyTrackerPortlet_1wlw-radio_button_group_key%3A%7BactionForm.radioSelectOption%7D=F" & _
                "&agentPolicyTrackerPortlet_1%7BactionForm.captchaNo%7D=" & RG(3)

        If RG(0) = 25 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=agentPolicyTrackerPortlet_1&agentPolicyTrackerPortlet_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent"
        ' Codes 25 and 35 use pageSelect=N with goToPage=RG(1), whereas codes 8–10 use G.
        If RG(0) = 25 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=agentPolicyTrackerPortlet_1" & _
                    "&agentPolicyTrackerPortlet_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector" & _
                    "&agentPolicyTrackerPortlet_1%7BactionForm.pageSelect%7D=N" & _
                    "&agentPolicyTrackerPortlet_1%7BactionForm.goToPage%7D=" & RG(1)

        If RG(0) = 34 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolicyTracker"
        If RG(0) = 34 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent" & _
                   "&Agent_policy_tracker_portlet%7BactionForm.FUPFromDate%7D=" & RG(1) & _
                   "&Agent_policy_tracker_portlet%7BactionForm.FUPToDate%7D=" & RG(2) & _
                   "&Agent_policy_tracker_portletwlw-radio_button_group_key%3A%7BactionForm.radioSelectOption%7D=F" & _
                   "&Agent_policy_tracker_portlet%7BactionForm.captchaNo%7D=" & RG(3)

        If RG(0) = 35 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent"
        If RG(0) = 35 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet" & _
                    "&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector" & _
                    "&Agent_policy_tracker_portlet%7BactionForm.pageSelect%7D=N" & _
                    "&Agent_policy_tracker_portlet%7BactionForm.goToPage%7D=" & RG(1)

        'POLICY STATUS --- POLICY VALUE ---- MODE
        If RG(0) = 101 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        If RG(0) = 101 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolStatusView"

        If RG(0) = 102 Then MainHeader = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolStatusView"
        ' Action 102 puts RG(1) as the policy number in the lookup query string.
        If RG(0) = 102 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=PolicyLookupportlet_51_1&PolicyLookupportlet_51_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyLookup%2FshowPolInput&PolicyLookupportlet_51_1%7BactionForm.policyNo%7D=" & RG(1)

        'POLICY STATUS --- POLICY DETAIL
        If RG(0) = 103 Then MainHeader = "Referer: " + HeaderText
        ' Action 103 is the only code sent as a POST; the URL has no query and its data goes in
        ' the body below.
        If RG(0) = 103 Then ReferAd1 = "https://customer.onlinelic.in/LICEPS/portlets/util/polView/showPolData.do"
        ' The portal's host is the PortalUrl setting (X.PortalBase); the paths stay.
        ReferAd1 = ReferAd1.Replace("https://customer.onlinelic.in", X.PortalBase())
        ' Both rewrites run after every branch, so each URL and header built above has its host
        ' swapped in the same way.
        MainHeader = MainHeader.Replace("https://customer.onlinelic.in", X.PortalBase())

        ' From here on, a failed Navigate or encoding call does not raise; AP simply returns and
        ' the caller's next waitplease still runs.
        On Error Resume Next

        If RG(0) = 103 Then
            ' The body contains only the qreply field, set from AnsQ without URL-escaping.
            Dim PostData As String = "{actionForm.qreply}=" & AnsQ

            ASCIIArg = System.Text.Encoding.UTF8
            BArg = ASCIIArg.GetBytes(PostData)
            ' The Content-Type line must come before MainHeader so the form body is read as
            ' form-encoded data, and the two are joined with CRLF.
            A.Navigate(ReferAd1, "_self", BArg, "Content-Type: application/x-www-form-urlencoded" & vbCrLf & MainHeader)
        Else
            ' Every other code is a GET whose only extra header is the Referer line built above.
            A.Navigate(ReferAd1, "_self", Nothing, MainHeader)
        End If
    End Sub


    ''' <summary>
    ''' Stores one fetched policy, with fixed placeholder values for the columns the caller does not
    ''' supply, and skips a policy that FindIfPolicyMasterExists already finds.
    ''' </summary>
    Private Sub DataInsertInDataBase(ByVal POLICY As String, ByVal DOCDATE As String, ByVal SA As String, ByVal PLAN As String, ByVal Modes As String, ByVal AgencyCode As String)
        Dim SelectedToken As String = ""
        ' Only the first character of Modes decides: Y gives Yearly, H Half Yearly, Q Quarterly
        ' and S Single; anything else, including an empty string, gives Monthly. For example,
        ' "HLY" becomes "Half Yearly".
        If Mid(Modes, 1, 1) = "Y" Then
            SelectedToken = "Yearly"
        ElseIf Mid(Modes, 1, 1) = "H" Then
            SelectedToken = "Half Yearly"
        ElseIf Mid(Modes, 1, 1) <> "Q" Then
            SelectedToken = If(Mid(Modes, 1, 1) = "S", "Single", "Monthly")
        Else
            SelectedToken = "Quarterly"
        End If

        Dim TempPolCode As String
        Dim TempCusCode As String
        Dim strcon As String
        Dim CMD As OleDbCommand
        Dim Conn As OleDbConnection
        Dim OknLapsed As Boolean
        ' From this point Modes holds the spelled-out word, and that is what is bound to the Mode
        ' column.
        Modes = SelectedToken
        PB01.Visible = True
        ' The bar wraps to zero once it reaches 100, so it cycles over long runs instead of
        ' staying full.
        PB01.PerformStep()
        If PB01.Value = 100 Then
            PB01.Value = 0
        End If
        ' A True result skips both inserts, so a duplicate policy number adds nothing and leaves
        ' the bar visible.
        OknLapsed = FindIfPolicyMasterExists(POLICY)
        If OknLapsed = False Then
            TempPolCode = ""
            TempCusCode = ""
            TempCusCode = Common.CountNextValue("NewCustomarMaster")
            ' The policy code is derived from the customer code by swapping every "CU" for "PC",
            ' for example "CU0005" gives "PC0005", so the two rows share the same number.
            TempPolCode = Replace(TempCusCode, "CU", "PC")
            strcon = ""
            ' The VALUES list must stay in this column order: seven placeholders, nine literals,
            ' then a final placeholder for AgencyCode.
            strcon = "insert into NewPolicyMaster (PolicyNumber, DOC, SumAssured, PlanCode, Mode, PolCode, CusCode, CusFamilyCode, CusCompanyCode, CusSubAgentCode, Term, PPT, Premium, PremiumTax, DOM, FUP, AgencyCode)values("
            strcon = strcon & "?,"
            strcon = strcon & "?,"
            strcon = strcon & "?,"
            strcon = strcon & "?,"
            strcon = strcon & "?,"
            strcon = strcon & "?,"
            strcon = strcon & "?,"
            ' Family, company and sub-agent codes, term, PPT, premium and tax are always written
            ' as these fixed defaults.
            strcon = strcon & "'" & "FA0" & "',"
            strcon = strcon & "'" & "CO0" & "',"
            strcon = strcon & "'" & "SA0" & "',"
            strcon = strcon & "" & "0" & ","
            strcon = strcon & "" & "0" & ","
            strcon = strcon & "" & "0" & ","
            strcon = strcon & "" & "0" & ","
            ' DOM and FUP are stored as the literal text 00/00/0000, not as real dates.
            strcon = strcon & "'" & "00/00/0000" & "',"
            strcon = strcon & "'" & "00/00/0000" & "',"
            strcon = strcon & "?)"
            ' Each insert opens and closes its own connection, so no connection stays open between
            ' the two statements.
            Conn = New OleDbConnection(strConnAgent)
            Try
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            CMD = New OleDbCommand(strcon, Conn)
            ' OleDb binds ? placeholders by position, not by name, so these eight AddWithValue
            ' calls must stay in the same order as the placeholders, with AgencyCode last.
            CMD.Parameters.AddWithValue("@PolicyNumber", POLICY)
            CMD.Parameters.AddWithValue("@DOC", DOCDATE)
            CMD.Parameters.AddWithValue("@SumAssured", SA)
            CMD.Parameters.AddWithValue("@PlanCode", PLAN)
            CMD.Parameters.AddWithValue("@Mode", Modes)
            CMD.Parameters.AddWithValue("@PolCode", TempPolCode)
            CMD.Parameters.AddWithValue("@CusCode", TempCusCode)
            CMD.Parameters.AddWithValue("@AgencyCode", AgencyCode)
            ' If this throws, the Finally block still releases the connection, but the exception
            ' leaves the method before the customer row is written.
            CMD.ExecuteNonQuery()
            Finally
            ' CMD is still Nothing if Open failed, which is why it is checked before Dispose.
            If CMD IsNot Nothing Then CMD.Dispose()
            CMD = Nothing
            Conn.Close()
            Conn.Dispose()
            Conn = Nothing
            End Try
            Dim strconcust As String = ""
            Dim CMDcust As OleDbCommand
            Dim Conncust As OleDbConnection
            ' The customer row links the same PolCode and CusCode written to NewPolicyMaster; both
            ' values come from the generated code rather than from portal input.
            strconcust = "insert into NewCustomarMaster (PolCode, CusCode)values("
            strconcust = strconcust & "'" & TempPolCode & "',"
            strconcust = strconcust & "'" & TempCusCode & "')"
            Conncust = New OleDbConnection(strConnAgent)
            Try
            If Conncust.State = ConnectionState.Closed Then
                Conncust.Open()
            End If
            CMDcust = New OleDbCommand(strconcust, Conncust)
            CMDcust.ExecuteNonQuery()
            Finally
            If CMDcust IsNot Nothing Then CMDcust.Dispose()
            CMDcust = Nothing
            Conncust.Close()
            Conncust.Dispose()
            Conncust = Nothing
            End Try
            ' The bar is hidden again only after both inserts succeed.
            PB01.Visible = False
        End If
    End Sub

    '===============Mehtod End=================
End Class
