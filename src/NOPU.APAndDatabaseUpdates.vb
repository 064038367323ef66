' Builds requests for a web portal inside an embedded browser and stores the policy data read from
' it in a local OleDb database. AP picks a target URL and Referer header by the code in its first
' argument, fills in query values from the other arguments, swaps the host for the configured
' portal base and navigates the given WebBrowser. DataInsertInDataBase creates a placeholder
' policy row and a linked customer row for a policy not yet stored. DataUpdateInDataBase and UP_2
' then write the real figures into that row, so the insert must run first for a new policy: both
' updates do nothing when FindIfPolicyMasterExists returns False. Both updates also call
' CusNameUpdate so the name in NewCustomarMaster follows the policy, and the two DataXxx methods
' step the shared PB01 progress bar.
Imports System.Data.OleDb

Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RG(0) must be a number or numeric text, because every test compares it with an integer. A
    ''' code that matches no branch leaves both the URL and the header empty. RG(1) to RG(3) carry
    ''' the values for that code, such as dates, a page number, captcha text or a policy number.
    ''' Callers must pass as many elements as the code reads, because those reads happen before
    ''' error suppression starts. For example, AP(wb, "8", "3") requests page 3 of the search
    ''' results.
    ''' </summary>
    Public Sub AP(ByVal A As System.Windows.Forms.WebBrowser, ByVal ParamArray RG() As String)
        Dim chd As String = ""
        Dim re As String = ""
        ' Codes 2 to 4 share the home page as Referer. These header strings end in vbNewLine
        ' because Navigate takes extra headers as separate lines.
        If RG(0) = 2 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        End If
        If RG(0) = 3 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        End If
        If RG(0) = 4 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        End If
        If RG(0) = 5 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_262016&_pagechange=AgtPolSearch" & vbNewLine
        End If
        If RG(0) = 6 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker" & vbNewLine
        End If
        If RG(0) = 7 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails" & vbNewLine
        End If
        If RG(0) = 8 Then
            re = "Referer:  https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2" & vbNewLine
        End If
        If RG(0) = 9 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent" & vbNewLine
        End If
        If RG(0) = 10 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector&_windowLabel=Agent_laps_policy_portlet" & vbNewLine
        End If
        ' From here chd receives the target URL. Except in code 1, RG values are joined into the
        ' query as they are, without escaping, so callers must pass them already in the form the
        ' portal expects.
        If RG(0) = 2 Then
            chd = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolicyTracker"
        End If
        If RG(0) = 3 Then
            chd = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtLapsedPolicyDetails"
        End If
        If RG(0) = 4 Then
            chd = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolSearch"
        End If
        If RG(0) = 5 Then
            chd = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FgetAgencyCode&_windowLabel=Agnet_Pol_Search_portlet_43_2&Agnet_Pol_Search_portlet_43_2wlw-radio_button_group_key:{actionForm.option}=2&Agnet_Pol_Search_portlet_43_2{actionForm.fromDOC}=" & RG(1) & "&Agnet_Pol_Search_portlet_43_2{actionForm.toDOC}=" & RG(2)
        End If
        If RG(0) = 6 Then
            ' Codes 6 and 12 differ only in radioSelectOption, F against P. RG(3) fills the
            ' captchaNo field, and code 32 is the branch that requests the captcha image.
            chd = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent&Agent_policy_tracker_portlet{actionForm.FUPFromDate}=" & RG(1) & "&Agent_policy_tracker_portlet{actionForm.FUPToDate}=" & RG(2) & "&Agent_policy_tracker_portletwlw-radio_button_group_key:{actionForm.radioSelectOption}=F&Agent_policy_tracker_portlet{actionForm.captchaNo}=" & RG(3)
        End If
        If RG(0) = 12 Then
            chd = " https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent&Agent_policy_tracker_portlet{actionForm.FUPFromDate}=" & RG(1) & "&Agent_policy_tracker_portlet{actionForm.FUPToDate}=" & RG(2) & "&Agent_policy_tracker_portletwlw-radio_button_group_key:{actionForm.radioSelectOption}=P&Agent_policy_tracker_portlet{actionForm.captchaNo}=" & RG(3)
        End If
        If RG(0) = 7 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FshowPolicyDetails&Agent_laps_policy_portletNetui_Form_39&Agent_laps_policy_portletpolicyNo=" & RG(1)
        End If
        If RG(0) = 8 Then
            ' Codes 8, 9 and 10 each send pageSelect=G with page number RG(1), each to a different
            ' portlet. Codes 25 and 35 further down send pageSelect=N instead.
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FPageSelector&_windowLabel=Agnet_Pol_Search_portlet_43_2&Agnet_Pol_Search_portlet_43_2{actionForm.pageSelect}=G&Agnet_Pol_Search_portlet_43_2{actionForm.goToPage}=" & RG(1)
        End If
        If RG(0) = 9 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet{actionForm.pageSelect}=G&Agent_laps_policy_portlet{actionForm.goToPage}=" & RG(1)
        End If
        If RG(0) = 10 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet{actionForm.pageSelect}=G&Agent_policy_tracker_portlet{actionForm.goToPage}=" & RG(1)
        End If

        If RG(0) = 11 Then
            ' For code 11 the Referer is the host followed by RG(2), so RG(2) must be a path
            ' starting with a slash. RG(1) fills qreply in the target URL.
            re = "Referer: https://customer.onlinelic.in" & RG(2) & vbNewLine
        End If
        If RG(0) = 11 Then
            chd = "https://customer.onlinelic.in/LICEPS/portlets/util/polView/showPolData.do?&%7BactionForm.qreply%7D=" & RG(1)
        End If

        If RG(0) = 13 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome" & vbNewLine
        End If
        If RG(0) = 13 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails"
        End If
        If RG(0) = 14 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtLapsedPolicyDetails" & vbNewLine
        End If
        If RG(0) = 14 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FshowPolicyDetails&Agent_laps_policy_portletpolicyNo=" & RG(1)
        End If

        If RG(0) = 0 Then
            ' Codes 0 and 1 are consecutive login steps: 0 opens the login start page, and 1
            ' submits the user name, password and reply from RG(1) to RG(3).
            re = "Referer: https://customer.onlinelic.in/LICEPS/Login/UserLogin.jsp" & vbNewLine
        End If
        If RG(0) = 0 Then
            chd = "https://customer.onlinelic.in/LICEPS/Login/begin.do?agent"
        End If
        If RG(0) = 1 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/Login/begin.do?agent" & vbNewLine
        End If
        If RG(0) = 1 Then
            ' Writing "" & RG(n) turns Nothing into an empty string before Uri.EscapeDataString,
            ' which does not accept Nothing. A password such as "a&b" becomes "a%26b", so it
            ' cannot split the query.
            chd = " https://customer.onlinelic.in/LICEPS/Login/secureLogin.do?&%7BactionForm.userName%7D=" & Uri.EscapeDataString("" & RG(1)) & "&%7BactionForm.password%7D=" & Uri.EscapeDataString("" & RG(2)) & "&%7BactionForm.qreply%7D=" & Uri.EscapeDataString("" & RG(3))
        End If

        If RG(0) = 31 Then
            ' The header strings from here on have no trailing line break. Each one is the last
            ' line handed to Navigate.
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If
        If RG(0) = 31 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolicyTracker"
        End If
        If RG(0) = 32 Then
            ' This Referer uses a different host, so the host replacement below leaves it
            ' unchanged. Only the captcha URL itself follows the configured base.
            re = "Referer: https://merchant.onlinelic.in/LICMerchant/appmanager/"
        End If
        If RG(0) = 32 Then
            chd = "https://customer.onlinelic.in/LICEPS/Captcha.jpeg"
        End If
        If RG(0) = 24 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=DO_Agent_portlet_46_2&_cuid=RC_t_884040&_pagechange=DEv_Officer_Agent_Policy_Tracker"
        End If
        If RG(0) = 24 Then
            ' Codes 24 and 25 go through the employee home page and send the same fields as code
            ' 6, with braces and the colon percent-encoded as %7B, %7D and %3A.
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=agentPolicyTrackerPortlet_1&agentPolicyTrackerPortlet_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent&agentPolicyTrackerPortlet_1%7BactionForm.FUPFromDate%7D=" & RG(1) & "&agentPolicyTrackerPortlet_1%7BactionForm.FUPToDate%7D=" & RG(2) & "&agentPolicyTrackerPortlet_1wlw-radio_button_group_key%3A%7BactionForm.radioSelectOption%7D=F&agentPolicyTrackerPortlet_1%7BactionForm.captchaNo%7D=" & RG(3)
        End If
        If RG(0) = 25 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=agentPolicyTrackerPortlet_1&agentPolicyTrackerPortlet_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent"
        End If
        If RG(0) = 25 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Employee/DevOfficerHome?_nfpb=true&_windowLabel=agentPolicyTrackerPortlet_1&agentPolicyTrackerPortlet_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector&agentPolicyTrackerPortlet_1%7BactionForm.pageSelect%7D=N&agentPolicyTrackerPortlet_1%7BactionForm.goToPage%7D=" & RG(1)
        End If

        If RG(0) = 34 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolicyTracker"
        End If
        If RG(0) = 34 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent&Agent_policy_tracker_portlet%7BactionForm.FUPFromDate%7D=" & RG(1) & "&Agent_policy_tracker_portlet%7BactionForm.FUPToDate%7D=" & RG(2) & "&Agent_policy_tracker_portletwlw-radio_button_group_key%3A%7BactionForm.radioSelectOption%7D=F&Agent_policy_tracker_portlet%7BactionForm.captchaNo%7D=" & RG(3)
        End If

        If RG(0) = 35 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FgetPoliciesForAgent"
        End If
        If RG(0) = 35 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_policy_tracker_portlet&Agent_policy_tracker_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyTracker%2FpageSelector&Agent_policy_tracker_portlet%7BactionForm.pageSelect%7D=N&Agent_policy_tracker_portlet%7BactionForm.goToPage%7D=" & RG(1)
        End If

        If RG(0) = 101 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome"
        End If
        If RG(0) = 101 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolStatusView"
        End If
        If RG(0) = 102 Then
            re = "Referer: https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance1&_cuid=RC_t_848078&_pagechange=AgtPolStatusView"
        End If
        If RG(0) = 102 Then
            chd = "https://customer.onlinelic.in/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=PolicyLookupportlet_51_1&PolicyLookupportlet_51_1_actionOverride=%2Fportlets%2Fagent%2FAgentPolicyLookup%2FshowPolInput&PolicyLookupportlet_51_1%7BactionForm.policyNo%7D=" & RG(1)
        End If
        If RG(0) = 103 Then
            ' Code 103 takes its whole Referer from the form's HeaderText, and its URL has no
            ' query. The reply goes in the POST body further down.
            re = "Referer: " & HeaderText
        End If
        If RG(0) = 103 Then
            chd = "https://customer.onlinelic.in/LICEPS/portlets/util/polView/showPolData.do"
        End If
        ' The portal's host is the PortalUrl setting (X.PortalBase); the paths stay.
        chd = chd.Replace("https://customer.onlinelic.in", X.PortalBase())
        re = re.Replace("https://customer.onlinelic.in", X.PortalBase())

        ' From here, an error from Navigate is skipped and the method returns with no sign that it
        ' failed. Errors in the branch code above still throw.
        On Error Resume Next
        If RG(0) = 103 Then
            Dim PostData As String
            Dim encoding As System.Text.Encoding
            Dim postDataBytes As Byte()
            ' AnsQ is appended without URL-encoding and sent as UTF-8 bytes in a form-encoded
            ' body. The Content-Type line comes before the Referer in the header block.
            PostData = "{actionForm.qreply}=" & Me.AnsQ
            encoding = System.Text.Encoding.UTF8
            postDataBytes = encoding.GetBytes(PostData)
            A.Navigate(chd, "_self", postDataBytes, "Content-Type: application/x-www-form-urlencoded" & vbNewLine & re)
        Else
            If RG(0) = 32 Then
                ' The captcha request adds browser-style Accept, encoding and connection lines
                ' before the Referer.
                A.Navigate(chd, "_self", Nothing, "Accept: image/png,image/*;q=0.8,*/*;q=0.5" & vbNewLine & "Accept-Language: en-US,en;q=0.5" & vbNewLine & "Accept-Encoding: gzip, deflate, br" & vbNewLine & "Content-Type: application/x-www-form-urlencoded" & vbNewLine & "Connection: keep-alive" & vbNewLine & "Upgrade-Insecure-Requests: 1" & vbNewLine & re)
            Else
                A.Navigate(chd, "_self", Nothing, re)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does nothing except step the progress bar when the policy already exists, so calling it
    ''' again for the same policy adds no duplicate rows.
    ''' </summary>
    Private Sub DataInsertInDataBase(ByVal POLICY As String, ByVal DOCDATE As String, ByVal SA As String, ByVal PLAN As String, ByVal Modes As String, ByVal AgencyCode As String)
        Dim Mode As String = ""
        ' Only the first letter of Modes decides the mode. For example, "Qly" maps to Quarterly,
        ' while an empty string or any unlisted letter such as "M" falls through to Monthly.
        If Mid(Modes, 1, 1) = "Y" Then
            Mode = "Yearly"
        ElseIf Mid(Modes, 1, 1) = "H" Then
            Mode = "Half Yearly"
        ElseIf Mid(Modes, 1, 1) = "Q" Then
            Mode = "Quarterly"
        ElseIf Mid(Modes, 1, 1) = "S" Then
            Mode = "Single"
        Else
            Mode = "Monthly"
        End If
        Modes = Mode
        PB01.Visible = True
        ' The bar moves by its Step and starts again from zero when it lands exactly on 100.
        PB01.PerformStep()
        If PB01.Value = 100 Then
            PB01.Value = 0
        End If
        If Not FindIfPolicyMasterExists(POLICY) Then
            Dim CusCodeUnique As String = ""
            Dim cuscode As String = ""
            cuscode = Common.CountNextValue("NewCustomarMaster")
            ' The policy code is derived from the next customer code. For example, "CU15" becomes
            ' "PC15", and every "CU" in the value is replaced, not just a leading one.
            CusCodeUnique = Replace(cuscode, "CU", "PC")
            Dim SQL As String
            SQL = ""
            ' OleDb binds "?" placeholders by position, not by name. The eight AddWithValue calls
            ' below must follow the order of the placeholders: seven here and the AgencyCode one
            ' at the end.
            SQL = "insert into NewPolicyMaster (PolicyNumber, DOC, SumAssured, PlanCode, Mode, PolCode, CusCode, CusFamilyCode, CusCompanyCode, CusSubAgentCode, Term, PPT, Premium, PremiumTax, DOM, FUP, AgencyCode)values("
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            SQL = SQL & "?,"
            ' The family, company and sub-agent codes, the zero amounts and the "00/00/0000" DOM
            ' and FUP are placeholders. DataUpdateInDataBase and UP_2 overwrite some of them
            ' later.
            SQL = SQL & "'" & "FA0" & "',"
            SQL = SQL & "'" & "CO0" & "',"
            SQL = SQL & "'" & "SA0" & "',"
            SQL = SQL & "" & "0" & ","
            SQL = SQL & "" & "0" & ","
            SQL = SQL & "" & "0" & ","
            SQL = SQL & "" & "0" & ","
            SQL = SQL & "'" & "00/00/0000" & "',"
            SQL = SQL & "'" & "00/00/0000" & "',"
            SQL = SQL & "?)"
            Dim conn As New System.Data.OleDb.OleDbConnection(strConnAgent)
            Try
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim command As New System.Data.OleDb.OleDbCommand(SQL, conn)
            command.Parameters.AddWithValue("?", If(POLICY, ""))
            command.Parameters.AddWithValue("?", If(DOCDATE, ""))
            command.Parameters.AddWithValue("?", If(SA, ""))
            command.Parameters.AddWithValue("?", If(PLAN, ""))
            command.Parameters.AddWithValue("?", If(Modes, ""))
            command.Parameters.AddWithValue("?", If(CusCodeUnique, ""))
            command.Parameters.AddWithValue("?", If(cuscode, ""))
            command.Parameters.AddWithValue("?", If(AgencyCode, ""))
            command.ExecuteNonQuery()
            command.Dispose()
            command = Nothing
            Finally
            conn.Close()
            conn.Dispose()
            End Try
            conn = Nothing

            ' The customer row uses a second connection and no transaction. If this insert fails,
            ' the policy row written above stays without a matching customer row.
            Dim SQLs As String
            SQLs = ""
            SQLs = "insert into NewCustomarMaster (PolCode, CusCode)values("
            SQLs = SQLs & "?,"
            SQLs = SQLs & "?)"
            Dim conn1 As New System.Data.OleDb.OleDbConnection(strConnAgent)
            Try
            If conn1.State = ConnectionState.Closed Then
                conn1.Open()
            End If
            Dim command1 As New System.Data.OleDb.OleDbCommand(SQLs, conn1)
            ' PolCode here is the same derived "PC" value stored in the policy row. CusNameUpdate
            ' finds this row later by that value.
            command1.Parameters.AddWithValue("?", If(CusCodeUnique, ""))
            command1.Parameters.AddWithValue("?", If(cuscode, ""))
            command1.ExecuteNonQuery()
            command1.Dispose()
            command1 = Nothing
            Finally
            conn1.Close()
            conn1.Dispose()
            End Try
            conn1 = Nothing

            ' The bar is hidden only on this insert path. When the policy already existed, it
            ' stays visible.
            PB01.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Normalises text for use as a SQL number. Non-numeric input, including an empty string,
    ''' returns "0". Text with a decimal point is rounded to two places, so "1234.567" becomes
    ''' "1234.57" while "12.5" stays "12.5". Whole-number text such as "5000" is returned unchanged.
    ''' </summary>
    Private Function NumVal(ByVal Vals As String) As String
        If Not IsNumeric(Vals) Then
            Return Convert.ToSingle(0)
        ElseIf Vals.Contains(".") Then
            Vals = Math.Round(Convert.ToDouble(Vals), 2)
            Return Vals
        Else
            Return Vals
        End If
    End Function
    Private Sub DataUpdateInDataBase(ByVal POLICY As String, ByVal CusName As String, ByVal DOMDATE As String,
                                                      ByVal Term As String, ByVal PPT As String, ByVal Premiums As String, ByVal FUPs As String, ByVal PolStatus As String,
                                                      ByVal BranchCode As String, ByVal DOCs As String, ByVal Modes As String, ByVal SAs As String)
        ' Term, PPT and Premiums are joined into the SQL text as literals rather than bound, so
        ' they go through NumVal first to keep them numeric.
        SAs = NumVal(SAs)
        Term = NumVal(Term)
        PPT = NumVal(PPT)
        Premiums = NumVal(Premiums)
        PB01.Visible = True
        PB01.PerformStep()
        If PB01.Value = 100 Then
            PB01.Value = 0
        End If

        ' Works only on a policy that already exists. Otherwise nothing is written, and the
        ' progress bar stays visible.
        If FindIfPolicyMasterExists(POLICY) = True Then
            Dim PolCode As String = FindPolCode(POLICY)
            ' StrConv does not capitalise after a slash, so "RAM S/O SHYAM" first becomes "Ram S/o
            ' Shyam". The Replace calls below restore it to "Ram S/O Shyam".
            CusName = StrConv(CusName, vbProperCase)
            CusName = Replace(CusName, "S/o", "S/O")
            CusName = Replace(CusName, "W/o", "W/O")
            CusName = Replace(CusName, "D/o", "D/O")
            ' The customer name is written before the policy row, on its own connection.
            CusNameUpdate(PolCode, CusName)
            If Term = "" Or Term = " " Then
                Term = "0"
            End If
            If PPT = "" Or PPT = " " Then
                PPT = "0"
            End If
            If Premiums = "" Or Premiums = " " Then
                Premiums = "0"
            End If
            Dim SQL As String
            SQL = ""
            If BranchCode = "XXXXX" Then
                ' A BranchCode of "XXXXX" means the branch is left unchanged. This statement omits
                ' the BranchCode column, and the parameter for it is skipped below so the
                ' placeholders stay aligned. Premium is written to both Premium and PremiumTax.
                SQL = "update NewPolicyMaster set CusName=?, DOM=?, Term=" & Term & ", PPT=" & PPT & ", Premium=" & Premiums & ", PremiumTax=" & Premiums & ", FUP=?, DOC=?, SumAssured=?, StatusCode=?, NewStatusCode=? Where PolicyNumber=? "
            Else
                SQL = "update NewPolicyMaster set CusName=?, DOM=?, Term=" & Term & ", PPT=" & PPT & ", Premium=" & Premiums & ", PremiumTax=" & Premiums & ", FUP=?, DOC=?, SumAssured=?, StatusCode=?, NewStatusCode=?, BranchCode=? Where PolicyNumber=? "
            End If
            Dim conn As New System.Data.OleDb.OleDbConnection(strConnAgent)
            Try
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim command As New System.Data.OleDb.OleDbCommand(SQL, conn)
            command.Parameters.AddWithValue("?", If(CusName, ""))
            command.Parameters.AddWithValue("?", If(DOMDATE, ""))
            command.Parameters.AddWithValue("?", If(FUPs, ""))
            command.Parameters.AddWithValue("?", If(DOCs, ""))
            command.Parameters.AddWithValue("?", If(SAs, ""))
            command.Parameters.AddWithValue("?", If(PolStatus, ""))
            ' StatusCode and NewStatusCode both take PolStatus, which is why it is bound twice.
            command.Parameters.AddWithValue("?", If(PolStatus, ""))
            ' This test must match the one that chose the SQL. Otherwise the WHERE placeholder
            ' would receive the branch code instead of the policy number.
            If BranchCode <> "XXXXX" Then
                command.Parameters.AddWithValue("?", If(BranchCode, ""))
            End If
            command.Parameters.AddWithValue("?", If(POLICY, ""))
            command.ExecuteNonQuery()
            Finally
            conn.Close()
            conn.Dispose()
            End Try
            conn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sets the name on every NewCustomarMaster row whose PolCode matches. If no row matches,
    ''' nothing changes.
    ''' </summary>
    Private Sub CusNameUpdate(ByVal PolCode As String, ByVal CusName As String)
        Dim SQL As String = ""
        SQL = "update NewCustomarMaster set CusName=? Where PolCode=? "
        Dim conn As New System.Data.OleDb.OleDbConnection(strConnAgent)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        Dim command As New System.Data.OleDb.OleDbCommand(SQL, conn)
        command.Parameters.AddWithValue("?", If(CusName, ""))
        command.Parameters.AddWithValue("?", If(PolCode, ""))
        command.ExecuteNonQuery()
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub

    ''' <summary>
    ''' Stores the policy read from a premium paid certificate. D holds, in order, policy number, name,
    ''' commencement, maturity, plan, term, PPT, premium, mode and premium with tax.
    ''' </summary>
    Private Sub UP_2(ByVal D() As String)
        ' D must hold at least ten elements. A policy not yet stored is skipped without writing
        ' anything.
        If FindIfPolicyMasterExists(D(0)) = True Then
            Dim SQL As String = "update NewPolicyMaster set CusName=?, DOC=?, DOM=?, PlanCode=?, Term=?, PPT=?, Premium=?, Mode=?, PremiumTax=? Where PolicyNumber=? "
            Dim conn As New System.Data.OleDb.OleDbConnection(strConnAgent)
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim command As New System.Data.OleDb.OleDbCommand(SQL, conn)
            ' D(1) to D(9) bind in order to CusName through PremiumTax. D(0) is bound last for the
            ' WHERE clause.
            For i As Integer = 1 To 9
                command.Parameters.AddWithValue("?", If(D(i), ""))
            Next
            command.Parameters.AddWithValue("?", If(D(0), ""))
            command.ExecuteNonQuery()
            conn.Close()
            conn.Dispose()
            conn = Nothing
            ' The customer name is copied from D(1) as it is, without the capitalisation
            ' DataUpdateInDataBase applies.
            CusNameUpdate(FindPolCode(D(0)), D(1))
        End If
    End Sub
End Class
