''' <summary>
''' Builds the portal page addresses that STATUS, Revival, TotalPl and TotalLapsed open in their browser,
''' on the portal of the PortalUrl setting (X.PortalBase).
''' </summary>
Module WebLink

    NotInheritable Class ai

        ''' <summary>
        ''' T picks the page: "j" policy status and "l" revival figures for policy number A; "o" the
        ''' agent's policies and "n" the lapsed ones with commencement from B to C (dd/MM/yyyy), logging
        ''' in as D with password E. F is not used by these pages. An unknown T gives "".
        ''' </summary>
        Public Shared Function GO(ByVal T As String, ByVal A As String, ByVal B As String, ByVal C As String, ByVal D As String, ByVal E As String, ByVal F As String) As String
            Dim login As String = "%7BactionForm.userName%7D=" & Uri.EscapeDataString(D) & "&%7BactionForm.password%7D=" & Uri.EscapeDataString(E)
            Select Case T
                Case "j"
                    Return X.PortalBase() & "/LICEPS/appmanager/PolicyLookup/PolicyLookupHome?policyNo=" & Uri.EscapeDataString(A)
                Case "l"
                    Return X.PortalBase() & "/LICEPS/portlets/util/polView/getPolData.do?polNo=" & Uri.EscapeDataString(A)
                Case "o"
                    Return X.PortalBase() & "/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&Agnet_Pol_Search_portlet_43_2_actionOverride=%2Fportlets%2Fagent%2FAgentsPoliciesSearch%2FgetAgencyCode&_windowLabel=Agnet_Pol_Search_portlet_43_2&Agnet_Pol_Search_portlet_43_2wlw-radio_button_group_key:{actionForm.option}=2&Agnet_Pol_Search_portlet_43_2{actionForm.fromDOC}=" & B & "&Agnet_Pol_Search_portlet_43_2{actionForm.toDOC}=" & C & "&" & login
                Case "n"
                    Return X.PortalBase() & "/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=Agent_laps_policy_portlet&Agent_laps_policy_portlet_actionOverride=%2Fportlets%2Fagent%2FAgentLapsedPolicies%2FpageSelector&Agent_laps_policy_portlet{actionForm.fromDate}=" & B & "&Agent_laps_policy_portlet{actionForm.toDate}=" & C & "&" & login
            End Select
            Return ""
        End Function

    End Class

End Module
