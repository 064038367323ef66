' Drives a WinForms WebBrowser through a web portal by step code: AP picks a target URL, a Referer
' and, for form posts, a URL-encoded body, then issues one Navigate call. Each Referer names the
' page that an earlier code loads, so the codes form chains such as 0 then 1, or 8, 9 and 10.
' GetGSVAmount reads two factors for a plan, term and year from the PS_GSVFact table in the SQLite
' database. It applies them to the premiums paid and the accrued bonus, then returns the larger of
' that figure and GetSSVAmount's result. WriteToTempFile appends a line to a per-day file in the
' temp folder.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports System.Data.SQLite
Imports System.Math
Imports System.Management
Imports System.Security.Cryptography.X509Certificates


Partial Public Class X

    ''' <summary>
    ''' RG(0) is the step code and RG(1) onward are its arguments; T = "Y" sends the final URL and
    ''' referer through ServicesUrl. RG(0) is a String compared with numbers, so each If relies on
    ''' VB's implicit numeric conversion. Under On Error Resume Next a failing statement, for
    ''' example one reading an RG element that was not passed, is skipped rather than raised. A code
    ''' that matches no block leaves U, R and D empty, so the browser is told to navigate to an
    ''' empty URL.
    ''' </summary>
    Public Shared Sub AP(ByVal T As String, ByVal A As Windows.Forms.WebBrowser, ByVal ParamArray RG() As String)
        On Error Resume Next
        Dim U As String = ""
        Dim R As String = ""
        Dim D As String = ""
        ' Code 100 is a plain GET of the logout page with an empty Referer header.
        If RG(0) = 100 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/logout.do" 'TY = 100 END TYPE
        End If
        ' Codes 0 and 1 are the login pair: 0 opens the agent login page, and 1 posts user name
        ' RG(1), password RG(2) and qreply RG(3) with that page as referer. Values are spliced
        ' into the body as given, with no escaping in this method, so reserved characters must
        ' arrive already percent-encoded.
        If RG(0) = 0 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/begin.do?agent"
            R = "https://www.licindia.in/"
        End If
        If RG(0) = 1 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/secureLogin.do"
            R = "https://customer.onlinelic.in/LICEPS/Login/begin.do?agent"
            D = "%7BactionForm.userName%7D=" & RG(1) & "&" & "%7BactionForm.password%7D=" & RG(2) & "&" & "%7BactionForm.qreply%7D=" & RG(3)
        End If
        ' Codes 2 and 3 chain the lapsed-policy list: 2 opens it, and 3 posts to its page selector
        ' with the list as referer, asking for page RG(1).
        If RG(0) = 2 Then
            'AgtLapsedPolicyDetails
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If
        If RG(0) = 3 Then
            'Agt Lapsed Policy Date Specific
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails"
            D = "Agent_laps_policy_portlet%7BactionForm.pageSelect%7D=N&Agent_laps_policy_portlet%7BactionForm.goToPage%7D=" & RG(1)
        End If
        ' Codes 4 to 7 chain the policy tracker: 4 opens it, 5 fetches the captcha image, 6
        ' submits the search with the captcha text from RG(1), and 7 requests page RG(1) of the
        ' result with 6's URL as referer.
        If RG(0) = 4 Then
            'AgtPolicyTracker
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If

        If RG(0) = 5 Then
            'Captcha
            U = "https://customer.onlinelic.in/LICEPS/Captcha.jpeg"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker"

        End If
        If RG(0) = 6 Then
            'Capctha
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker"
            ' The follow-up date range and the radio option P are fixed in this body; only the
            ' captcha text varies between calls.
            D = "Agent_policy_tracker_portlet%7BactionForm.FUPFromDate%7D=15%2F09%2F2012&Agent_policy_tracker_portlet%7BactionForm.FUPToDate%7D=15%2F09%2F2019&Agent_policy_tracker_portletwlw-radio_button_group_key%3A%7BactionForm.radioSelectOption%7D=P&Agent_policy_tracker_portlet%7BactionForm.captchaNo%7D=" & RG(1)
        End If
        If RG(0) = 7 Then
            'Agt_policy_tracker_portle
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent"
            D = "Agent_policy_tracker_portlet%7BactionForm.pageSelect%7D=N&Agent_policy_tracker_portlet%7BactionForm.goToPage%7D=" + RG(1)


        End If
        ' Codes 8 to 10 chain the commission calendar: 8 opens it, 9 posts the range with fromDate
        ' and today both taken from RG(1) and toDate from RG(2), and 10 pages through the result
        ' using RG(1) as the page number.
        If RG(0) = 8 Then
            'AgtCommCalendar
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentBusinessToolsPortletInstance1&_cuid=RC_t_848058&_pagechange=AgtCommCalendar"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If
        If RG(0) = 9 Then
            'Agent Premium Commission - From and To Date
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FprocessChoice"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentBusinessToolsPortletInstance1&_cuid=RC_t_848058&_pagechange=AgtCommCalendar"
            D = "Agent_comm_cal_portlet%7BactionForm.fromDate%7D=" & RG(1) & "&Agent_comm_cal_portlet%7BactionForm.today%7D=" & RG(1) & "&Agent_comm_cal_portlet%7BactionForm.toDate%7D=" & RG(2) & "&Agent_comm_cal_portletwlw-radio_button_group_key%3A%7BactionForm.selectOption%7D=P"
        End If
        If RG(0) = 10 Then
            'AgtCommCalendar Page selector
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FpageSelector"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FprocessChoice"
            D = "Agent_comm_cal_portlet%7BactionForm.pageSelect%7D=N&Agent_comm_cal_portlet%7BactionForm.goToPage%7D=" + RG(1)

        End If
        ' Codes 11 to 13 chain the premium statement: 11 opens the page, 12 posts policy number
        ' RG(1) with from-year RG(2), and 13 fetches the certificate as a GET, because it sets no
        ' body.
        If RG(0) = 11 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtViewAltChnlPrmStmt"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If
        If RG(0) = 12 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_Tax_Certificate_1&Agent_Tax_Certificate_1_actionOverride=%2Fportlets%2Fcustomer%2FAltChannelPrmStmt%2FverifyPolicyNo"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtViewAltChnlPrmStmt"
            D = "Agent_Tax_Certificate_1{actionForm.policyNo}=" & RG(1) & "&Agent_Tax_Certificate_1wlw-select_key:{actionForm.fromYear}OldValue=true&Agent_Tax_Certificate_1wlw-select_key:{actionForm.fromYear}=" & RG(2)

        End If
        If RG(0) = 13 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_Tax_Certificate_1&Agent_Tax_Certificate_1_actionOverride=%2Fportlets%2Fcustomer%2FAltChannelPrmStmt%2FGetPrmPaidCert"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_Tax_Certificate_1&Agent_Tax_Certificate_1_actionOverride=%2Fportlets%2Fcustomer%2FAltChannelPrmStmt%2FverifyPolicyNo"
        End If
        ' Codes 14 to 17 chain the policy lookup. Codes 16 and 17 put the session id from RG(1)
        ' into the path after ";jsessionid=" and carry a fixed policy number in the query string,
        ' so 17's referer matches 16's URL only when both calls get the same session id.
        If RG(0) = 14 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolStatusView"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"

        End If
        If RG(0) = 15 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=PolicyLookupportlet_51_1&PolicyLookupportlet_51_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyLookup%2FshowPolInput"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolStatusView"
            D = "PolicyLookupportlet_51_1{actionForm.policyNo}=" + RG(1)
        End If

        If RG(0) = 16 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/PolicyLookup/PolicyLookupHome;jsessionid=" + RG(1) + "?policyNo=123456789"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=PolicyLookupportlet_51_1&PolicyLookupportlet_51_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyLookup%2FshowPolInput"
        End If
        If RG(0) = 17 Then
            U = "https://customer.onlinelic.in/LICEPS/portlets/util/polView/getPolData.do;jsessionid=" + RG(1) + "?polNo=123456789"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/PolicyLookup/PolicyLookupHome;jsessionid=" + RG(1) + "?policyNo=123456789"
        End If
        If RG(0) = 18 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolSearch"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If
        If RG(0) = 19 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agnet_Pol_Search_portlet_43_2&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FgetAgencyCode"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_262016&_pagechange=AgtPolSearch"
            D = "Agnet_Pol_Search_portlet_43_2wlw-radio_button_group_key:{actionForm.option}=2&Agnet_Pol_Search_portlet_43_2{actionForm.fromDOC}=" + RG(1) + "&Agnet_Pol_Search_portlet_43_2{actionForm.toDOC}=" + RG(2)
        End If
        If RG(0) = 20 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2"
            D = "Agnet_Pol_Search_portlet_43_2{actionForm.pageSelect}=G&Agnet_Pol_Search_portlet_43_2{actionForm.goToPage}=" + RG(1)
        End If
        ' Code 21 sends the same request as code 14, and 22 posts policy number RG(1) to the
        ' lookup form just as 15 does.
        If RG(0) = 21 Then
            'AgtPolStatusView
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolStatusView"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
            D = ""
        End If

        If RG(0) = 22 Then
            'AgtPolStatusView
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=PolicyLookupportlet_51_1&PolicyLookupportlet_51_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyLookup%2FshowPolInput"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolStatusView"
            D = "PolicyLookupportlet_51_1{actionForm.policyNo}=" & RG(1)
        End If
        If RG(0) = 100 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/logout.do" 'TY = 100 END TYPE

        End If
        ' The 10001 to 10004 chain logs in through the UserLogin.jsp page and then opens the loan
        ' calculator; 10002 posts the same three credential fields as code 1.
        If RG(0) = 10001 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/UserLogin.jsp"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If
        If RG(0) = 10002 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/secureLogin.do"
            R = "https://customer.onlinelic.in/LICEPS/Login/UserLogin.jsp"
            D = "%7BactionForm.userName%7D=" & RG(1) & "&" & "%7BactionForm.password%7D=" & RG(2) & "&" & "%7BactionForm.qreply%7D=" & RG(3)

        End If
        If RG(0) = 10003 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtLoanCalc"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"

        End If

        ' Code 10004 navigates and returns here. It therefore skips the host rewrite, the
        ' ServicesUrl step and the code 10000 reset below. It is also the only request that sends
        ' a User-Agent header, and its Referer on a different host is used exactly as written.
        If RG(0) = 10004 Then
            U = PortalBase() & "/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentLoanCalcPortlet_1&agentLoanCalcPortlet_1_actionOverride=%2Fportlets%2Fcustomer%2FLoanCalculator%2FshowPolicyDetails"
            R = "https://merchant.onlinelic.in/LICMerchant/appmanager/"
            D = "agentLoanCalcPortlet_1policyNo=" & RG(1)
            Dim URLN As String = D
            Dim URLUTFS As Encoding = Encoding.UTF8
            Dim clientdataU() As Byte = URLUTFS.GetBytes(URLN)
            ' The body is the UTF-8 bytes of D; passing post data is what makes the WebBrowser
            ' issue a POST instead of a GET.
            A.Navigate(U, "_self", clientdataU, "User-Agent: Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)" + vbCrLf + "Content-Type: application/x-www-form-urlencoded" + vbCrLf + "Referer: " + R)
            Return
        End If

        ' Codes 2222, 3333 and 4444 reach the policy status view, the lookup form and the policy
        ' tracker through the third tracking-tools portlet instance; 3333 posts a fixed policy
        ' number rather than an argument.
        If RG(0) = 2222 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolStatusView"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
            D = ""
        End If
        If RG(0) = 3333 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=PolicyLookupportlet_51_1&PolicyLookupportlet_51_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyLookup%2FshowPolInput"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolStatusView"
            D = "PolicyLookupportlet_51_1{actionForm.policyNo}=" + "111111111"
        End If
        If RG(0) = 4444 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolicyTracker"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
            D = ""
        End If
        ' Code 23 opens the lookup page for policy RG(2) under session id RG(1), like code 16 but
        ' with the policy number passed in.
        If RG(0) = 23 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/PolicyLookup/PolicyLookupHome;jsessionid=" + RG(1) + "?policyNo=" + RG(2)
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=PolicyLookupportlet_51_1&PolicyLookupportlet_51_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyLookup%2FshowPolInput"
            D = ""
        End If
        If RG(0) = 24 Then
            U = ""
            R = ""
            D = ""
        End If
        If RG(0) = 25 Then
            U = ""
            R = ""
            D = ""
        End If
        If RG(0) = 26 Then
            U = ""
            R = ""
            D = ""
        End If

        ' Code 11111 loads the logout page with the policy-search page selector as referer.
        If RG(0) = 11111 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/logout.do"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2"
        End If


        ' The 20001 to 20006 chain logs in through the same pages as codes 0 and 1, then works the
        ' commission calendar through the second business-tools portlet instance.
        If RG(0) = 20001 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/begin.do?agent"
            R = "https://www.licindia.in/"
        End If
        If RG(0) = 20002 Then
            U = "https://customer.onlinelic.in/LICEPS/Login/secureLogin.do"
            R = "https://customer.onlinelic.in/LICEPS/Login/begin.do?agent"
            D = "%7BactionForm.userName%7D=" & RG(1) & "&" & "%7BactionForm.password%7D=" & RG(2) & "&" & "%7BactionForm.qreply%7D=" & RG(3)

        End If
        If RG(0) = 20003 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentBusinessToolsPortletInstance2&_cuid=RC_t_848082&_pagechange=AgtCommCalendar"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
            D = ""
        End If
        ' Unlike code 9, today comes from RG(3) instead of repeating RG(1), and selectOption is F
        ' rather than P.
        If RG(0) = 20004 Then
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FprocessChoice"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentBusinessToolsPortletInstance2&_cuid=RC_t_848082&_pagechange=AgtCommCalendar"
            D = "Agent_comm_cal_portlet{actionForm.fromDate}=" & RG(1) & "&Agent_comm_cal_portlet{actionForm.today}=" & RG(3) & "&Agent_comm_cal_portlet{actionForm.toDate}=" & RG(2) & "&Agent_comm_cal_portletwlw-radio_button_group_key:{actionForm.selectOption}=F"

        End If
        If RG(0) = 20005 Then

            ' Code 20005 is a GET: month RG(1) and year RG(2) travel in the query string and D
            ' stays empty.
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FprocessMonthOption&Agent_comm_cal_portletmonth=" & RG(1) & "&Agent_comm_cal_portletyear=" & RG(2)
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FprocessChoice"
            D = ""

        End If
        If RG(0) = 20006 Then
            ' Code 20006 asks for page RG(1) of the calendar's FUP page selector and names its own
            ' URL as referer.
            U = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FFUPpageSelector"
            R = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_comm_cal_portlet&Agent_comm_cal_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentCommCalendar%2FFUPpageSelector"
            D = "Agent_comm_cal_portlet{actionForm.pageSelect}=N&Agent_comm_cal_portlet{actionForm.goToPage}=" & RG(1)
        End If

        ' The portal's host is the PortalUrl setting (PortalBase); the paths stay.
        U = U.Replace("https://customer.onlinelic.in", PortalBase())
        ' The referer gets the same rewrite, so a referer outside the hard-coded host, as in codes
        ' 0 and 20001, keeps its own host.
        R = R.Replace("https://customer.onlinelic.in", PortalBase())
        ' ServicesUrl is applied only to the URL and the referer, never to the form body. It runs after
        ' every step block, so it sees the final values.
        If T.Equals("Y") Then
            U = ServicesUrl(U)
            R = ServicesUrl(R)
        End If
        ' This reset runs after ServicesUrl, so code 10000 always ends in a navigation to an empty URL
        ' with a bare "Referer: " header.
        If RG(0) = 10000 Then
            U = ""
            R = ""
            D = ""
        End If
        ' A non-empty body selects a POST with a form content type. Otherwise the request is a GET
        ' carrying only the Referer header, which is sent even when R is empty.
        If D <> "" Then
            Dim URLN As String = D
            Dim URLUTFS As Encoding = Encoding.UTF8
            Dim clientdataU() As Byte = URLUTFS.GetBytes(URLN)
            A.Navigate(U, "_self", clientdataU, "Content-Type: application/x-www-form-urlencoded" + vbCrLf + "Referer: " + R)
        Else
            A.Navigate(U, "_self", Nothing, "Referer: " + R)
        End If
    End Sub


    ''' <summary>
    ''' Uses the two table factors on premiums and bonus, rounds the sum and compares it with
    ''' GetSSVAmount for the same arguments. The larger value is returned, and a tie keeps the
    ''' factor-based figure.
    ''' </summary>
    Public Shared Function GetGSVAmount(Plan As Integer, Term As Integer, PPT As Integer, Mode As String, SA As Integer, Premium As Double, BonusRate As Integer, Year As Integer) As Double
        Dim Res As String = ""
        Dim Bor As String = ""
        Dim LastRate As Double
        Dim OriginalRate As Double
        ' Any database or read error is caught and ignored, leaving Res and Bor empty. Both then
        ' count as factor 0 below, so the result becomes the larger of 0 and GetSSVAmount's value.
        Try
            ' Plan is compared as quoted text while term and year are compared as numbers. When
            ' PPT is 1 only rows with Modes 'O' match; otherwise rows of every mode are read.
            Dim CallSql As String = "Select Modes,GSVFact,GSVBonuFact FROM PS_GSVFact where PlanNumb ='" & Convert.ToString(Plan) & "' And PoliTerm=" & Convert.ToString(Term) & " And PoliYear =" & Convert.ToString(Year) & ""
            If PPT = 1 Then
                CallSql = "Select Modes,GSVFact,GSVBonuFact FROM PS_GSVFact where PlanNumb ='" & Convert.ToString(Plan) & "' And Modes='O' And PoliTerm=" & Convert.ToString(Term) & " And PoliYear =" & Convert.ToString(Year) & ""

            End If

            Dim A As Integer = 0
            Using con As New SQLiteConnection(DBConnection)
            con.Open()
            Dim cmd As SQLiteCommand = con.CreateCommand
            cmd.CommandText = CallSql
            Using Reader2 As SQLiteDataReader = cmd.ExecuteReader()
            ' When several rows match, each overwrites the last, so the final row read supplies
            ' both factors; with no matching row, Res and Bor stay empty.
            While Reader2.Read()
                Res = AllCal.GetVal(Reader2, 1)
                Bor = AllCal.GetVal(Reader2, 2)
            End While
            End Using
            con.Close()
            End Using
        Catch ex As Exception
        End Try
        Dim BonusRateC As Double = BonusRate
        ' BonusRate \ 2 is integer division, so an odd rate rounds down: 45 gives 22.
        Dim BonusRateF As Double = BonusRate \ 2
        Dim FinalInterst As Double = 0
        Dim FinalInterstFREE As Double = 0
        ' After the premium-paying term, plans 845 and 945 accrue bonus at the full rate for PPT
        ' years and at half rate for the remaining years; other plans accrue at the full rate for
        ' every year. SA \ 1000 counts whole thousands and drops any remainder. Example: rate 40,
        ' SA 100000, PPT 10 and Year 15 give 40*100*10 = 40000 plus 20*100*5 = 10000 for plan 845,
        ' but 40*100*15 = 60000 for other plans.
        If Year > PPT Then
            Select Case Plan
                Case 845, 945
                    FinalInterst = BonusRateC * (SA \ 1000) * PPT
                    FinalInterstFREE = BonusRateF * (SA \ 1000) * (Year - PPT)
                Case Else
                    FinalInterst = BonusRateC * (SA \ 1000) * Year
            End Select
        Else
            FinalInterst = BonusRateC * (SA \ 1000) * Year
        End If

        Dim YearlyPremium As Double = Premium
        ' Only Mode's first letter is used to turn Premium into a yearly amount: H doubles it, Q
        ' multiplies it by 4, and M, S or N multiply it by 12. Any other letter treats Premium as
        ' already yearly. An empty Mode makes Substring throw, and because this code is outside
        ' the Try, the exception reaches the caller.
        If Mode.Substring(0, 1).Equals("H") Then YearlyPremium = Premium * 2
        If Mode.Substring(0, 1).Equals("Q") Then YearlyPremium = Premium * 4

        If Mode.Substring(0, 1).Equals("M") OrElse Mode.Substring(0, 1).Equals("S") OrElse (Mode.Substring(0, 1).Equals("N")) Then YearlyPremium = Premium * 12
        Dim InstallmentTotal As Double = FinalInterst + FinalInterstFREE
        ' The yearly premium is multiplied by Year whatever PPT is.
        Dim PremiumTotal As Double = YearlyPremium * Year

        If Res.Equals("") Then Res = "0"
        If Bor.Equals("") Then Bor = "0"
        ' Example: a yearly premium of 5000 over 15 years totals 75000, and a factor of 0.3 gives
        ' a GSV of 22500. A bonus factor of 0.2 on 50000 gives 10000 interest, so FinalGSV1 is
        ' 32500. Math.Round with no mode rounds halves to the nearest even number.
        Dim GSV As Double = PremiumTotal * Convert.ToDouble(Res)
        Dim interest As Double = InstallmentTotal * Convert.ToDouble(Bor)
        Dim FinalGSV1 As Double = Math.Round(interest + GSV)
        Dim FinalGSV2 As Double = GetSSVAmount(Plan, Term, PPT, Mode, SA, Premium, BonusRate, Year)
        Dim FinalResult As Double = FinalGSV1
        If (FinalGSV2 > FinalGSV1) Then FinalResult = FinalGSV2
        Return FinalResult
    End Function

    ''' <summary>
    ''' Appends Data as one line to a file in the temp folder named A, then today's date text, then
    ''' "X.tmp", so each prefix gets one file per day that later calls add to. Today becomes text
    ''' through the current culture's short date format, and only "/" and "-" are removed, so any
    ''' other separator stays in the name. Returns the full path.
    ''' </summary>
    Public Shared Function WriteToTempFile(ByVal Data As String, ByVal A As String) As String
        Dim TodayText As String = Today
        Dim TempFileName As String = System.IO.Path.GetTempPath + A + TodayText.Replace("/", "").Replace("-", "") + "X.tmp"
        ' FileMode.Append creates the file when it is missing and opens it for writing at the end,
        ' so the Seek to the end below leaves the position unchanged.
        Dim FS As New FileStream(TempFileName, FileMode.Append, FileAccess.Write)
        Dim TBuilder As New StreamWriter(FS)
        TBuilder.BaseStream.Seek(0, SeekOrigin.End)
        TBuilder.WriteLine(Data)
        TBuilder.Flush()
        ' Closing the StreamWriter flushes it and also closes the underlying FileStream.
        TBuilder.Close()
        Return TempFileName
    End Function
End Class
