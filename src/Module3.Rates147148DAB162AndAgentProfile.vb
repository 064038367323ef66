' Builds shared lookup tables of rates and copies one entry, picked by the caller's index, into a
' shared result field. It also loads the first row of the agentprofile table into shared agent
' fields, gets a bonus rate by calling m.Bonus2013 and then reading m.BonusRate, and walks a
' control tree to list its descendants. Each table routine rebuilds its array on every call before
' indexing it, so no prior setup call is needed. get147148 and get147148_1 both write
' NewSystem147148rate, so whichever runs last decides its value.
Partial Module Module3
    Partial NotInheritable Class q

        ''' <summary>
        ''' Puts the entry at index par into NewSystem147148rate. In this table the rates fall as
        ''' the index rises, from 521.25 at 2 down to 21.8 at 35.
        ''' </summary>
        Public Shared Sub get147148(ByVal par As Object)
            ' Upper bound 36 gives 37 slots, 0 through 36. Only 2 through 35 are set, so indices
            ' 0, 1 and 36 return 0 and any index above 36 throws IndexOutOfRangeException.
            T147148 = New Double(36) {}
            T147148(35) = 21.8
            T147148(34) = 22.7
            T147148(33) = 23.65
            T147148(32) = 24.7
            T147148(31) = 25.8
            T147148(30) = 26.95
            T147148(29) = 28.2
            T147148(28) = 29.55
            T147148(27) = 31
            T147148(26) = 32.55
            T147148(25) = 34.25
            T147148(24) = 36.1
            T147148(23) = 38.1
            T147148(22) = 40.25
            T147148(21) = 42.65
            T147148(20) = 45.3
            T147148(19) = 48.15
            T147148(18) = 51.4
            T147148(17) = 54.95
            T147148(16) = 59
            T147148(15) = 63.55
            T147148(14) = 68.7
            T147148(13) = 74.7
            T147148(12) = 81.65
            T147148(11) = 89.8
            T147148(10) = 99.65
            T147148(9) = 110.8
            T147148(8) = 125.55
            T147148(7) = 144.5
            T147148(6) = 169.75
            T147148(5) = 205.1
            T147148(4) = 256.45
            T147148(3) = 344.25
            T147148(2) = 521.25
            ' par is an Object and is converted to an integer index here, so a value that cannot
            ' be converted raises an error before the field is assigned.
            NewSystem147148rate = T147148(par)
        End Sub

        ''' <summary>
        ''' This is the same lookup as get147148 over a second table whose rates rise with the
        ''' index, from 974.2 at 2 up to 293.9 at 35. It overwrites the same NewSystem147148rate.
        ''' </summary>
        Public Shared Sub get147148_1(ByVal par As Object)
            T147148_1 = New Double(36) {}
            T147148_1(35) = 293.9
            T147148_1(34) = 304.85
            T147148_1(33) = 316.25
            T147148_1(32) = 328.15
            T147148_1(31) = 340.5
            T147148_1(30) = 353.4
            T147148_1(29) = 366.85
            T147148_1(28) = 380.8
            T147148_1(27) = 395.3
            T147148_1(26) = 410.4
            T147148_1(25) = 426.05
            T147148_1(24) = 442.35
            T147148_1(23) = 459.25
            T147148_1(22) = 476.75
            T147148_1(21) = 494.95
            T147148_1(20) = 513.8
            T147148_1(19) = 533.3
            T147148_1(18) = 553.5
            T147148_1(17) = 574.4
            T147148_1(16) = 596.05
            T147148_1(15) = 618.35
            T147148_1(14) = 641.4
            T147148_1(13) = 665.2
            T147148_1(12) = 689.7
            T147148_1(11) = 715
            T147148_1(10) = 740.95
            T147148_1(9) = 767.7
            T147148_1(8) = 795.15
            T147148_1(7) = 823.3
            T147148_1(6) = 852.2
            T147148_1(5) = 881.7
            T147148_1(4) = 911.95
            T147148_1(3) = 942.75
            T147148_1(2) = 974.2

            ' With the same layout, index 10 gives 740.95, while indices 0, 1 and 36 give 0.
            NewSystem147148rate = T147148_1(par)


        End Sub

        ''' <summary>
        ''' Fills the shared agent fields from agentprofile. A column that is DBNull leaves its
        ''' field with whatever it held before, so a value from an earlier state can survive a
        ''' reload.
        ''' </summary>
        Public Shared Sub GetAgentProfile()

            Dim selectSQL As String = "select * from agentprofile"
            Dim cmd As OleDb.OleDbCommand = Nothing
            Dim Ragent As OleDb.OleDbDataReader = Nothing
            Dim agentconnection As OleDb.OleDbConnection
            ' A new connection is made for each call from strConnAgent and is owned and disposed
            ' by this method alone.
            agentconnection = New OleDb.OleDbConnection(strConnAgent)
            Try
            If agentconnection.State = ConnectionState.Open Then agentconnection.Close()
            ' If Open or ExecuteReader throws, the exception propagates after the Finally block
            ' cleans up, and no field is changed.
            agentconnection.Open()
            cmd = New OleDb.OleDbCommand(selectSQL, agentconnection)
            Ragent = cmd.ExecuteReader
            ' Only the first row is read. If the table is empty, Read returns False and the shared
            ' fields keep what they held.
            If Ragent.Read() Then
            ' Each column is tested for DBNull on its own and converted with Convert.ToString, so
            ' a numeric column such as the pin code arrives as text.
            If Not IsDBNull(Ragent("AgntFirstName")) Then
                AgentFName = Convert.ToString(Ragent("AgntFirstName"))
            End If
            If Not IsDBNull(Ragent("AgntMiddleName")) Then
                AgentMname = Convert.ToString(Ragent("AgntMiddleName"))
            End If
            If Not IsDBNull(Ragent("AgntlastName")) Then
                AgentLName = Convert.ToString(Ragent("AgntlastName"))
            End If
            If Not IsDBNull(Ragent("AgntEmail")) Then
                AgentEMail = Convert.ToString(Ragent("AgntEmail"))
            End If
            If Not IsDBNull(Ragent("AgntMobilNo")) Then
                AgentMobile = Convert.ToString(Ragent("AgntMobilNo"))
            End If
            If Not IsDBNull(Ragent("AgntPhNo")) Then
                AgentTelephone = Convert.ToString(Ragent("AgntPhNo"))
            End If
            If Not IsDBNull(Ragent("AgntPhNo2")) Then
                AgentTelephone2 = Convert.ToString(Ragent("AgntPhNo2"))
            End If
            If Not IsDBNull(Ragent("AgntPhNo3")) Then
                AgentTelephone3 = Convert.ToString(Ragent("AgntPhNo3"))
            End If
            If Not IsDBNull(Ragent("AgntAddLine1")) Then
                AgentAddress1 = Convert.ToString(Ragent("AgntAddLine1"))
            End If
            If Not IsDBNull(Ragent("AgntAddLine2")) Then
                AgentAddress2 = Convert.ToString(Ragent("AgntAddLine2"))
            End If
            If Not IsDBNull(Ragent("AgntAddLine3")) Then
                AgentAddress3 = Convert.ToString(Ragent("AgntAddLine3"))
            End If
            If Not IsDBNull(Ragent("AgntAddPin")) Then
                Agentpincode = Convert.ToString(Ragent("AgntAddPin"))
            End If
            If Not IsDBNull(Ragent("Agencyshortname")) Then
                AgentCompany = Convert.ToString(Ragent("Agencyshortname"))
            End If
            If Not IsDBNull(Ragent("website")) Then
                AgentWebSite = Convert.ToString(Ragent("website"))
            End If
            If Not IsDBNull(Ragent("BranchManager")) Then
                m_brm = Convert.ToString(Ragent("BranchManager"))
            End If
            If Not IsDBNull(Ragent("ChairMan")) Then
                m_chm = Convert.ToString(Ragent("Chairman"))
            End If
            If Not IsDBNull(Ragent("DistinguishedClub")) Then
                m_DisC = Convert.ToString(Ragent("DistinguishedClub"))
            End If
            If Not IsDBNull(Ragent("DivisionalManager")) Then
                m_DivM = Convert.ToString(Ragent("DivisionalManager"))
            End If
            If Not IsDBNull(Ragent("lic")) Then
                m_Lic = Convert.ToString(Ragent("lic"))
            End If
            If Not IsDBNull(Ragent("LIRT")) Then
                m_Lirt = Convert.ToString(Ragent("LIRT"))
            End If
            If Not IsDBNull(Ragent("MDRT")) Then
                m_mdrt = Convert.ToString(Ragent("MDRT"))
            End If
            If Not IsDBNull(Ragent("MDRT_new1")) Then
                m_mdrtnew1 = Convert.ToString(Ragent("MDRT_new1"))
            End If
            If Not IsDBNull(Ragent("MDRT_new2")) Then
                m_mdrtnew2 = Convert.ToString(Ragent("MDRT_new2"))
            End If
            If Not IsDBNull(Ragent("ZonalManager")) Then
                m_zonM = Convert.ToString(Ragent("ZonalManager"))
            End If
            End If
            ' The reader, command and connection are closed and disposed whether or not the steps above succeed.
            Finally
            ' Ragent and cmd are still Nothing when the failure happened before they were created,
            ' so they are checked first. The connection always exists at this point, because it
            ' was created before the Try.
            If Ragent IsNot Nothing Then Ragent.Close()
            agentconnection.Close()
            agentconnection.Dispose()
            agentconnection = Nothing
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
            End Try

        End Sub

        ''' <summary>
        ''' The arguments are passed in reversed order: par2 goes first and par1 second. The rate is
        ''' copied from m.BonusRate only after the call returns.
        ''' </summary>
        Public Shared Sub GetBonusRate(ByVal par1 As Object, ByVal par2 As Object)
            ' CInt rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4. A value that cannot
            ' be converted throws InvalidCastException before the call.
            m.Bonus2013(CInt(par2), CInt(par1))
            NewSystemBonusRate = m.BonusRate
        End Sub

        ''' <summary>
        ''' This returns the combo boxes among the descendants of parent, in the same order as
        ''' GetChildControls lists them.
        ''' </summary>
        Public Shared Function GetChildComboControls(ByVal parent As Control) As ArrayList
            Dim result As New ArrayList()
            ' parent is never added itself. A parent with no controls yields an empty list.
            For Each ctrl As Control In parent.Controls
                If TypeOf ctrl Is ComboBox Then result.Add(ctrl)
                result.AddRange(GetChildComboControls(ctrl))
            Next
            Return result
        End Function

        ''' <summary>
        ''' Returns every descendant of parent, depth-first, with each control placed just before
        ''' its own descendants.
        ''' </summary>
        Public Shared Function GetChildControls(ByVal parent As Control) As ArrayList
            Dim result As New ArrayList()
            For Each ctrl As Control In parent.Controls
                ' Adding the control before recursing gives pre-order. For a form holding panel P
                ' with button B, followed by textbox T, the result is P, B, T.
                result.Add(ctrl)
                result.AddRange(GetChildControls(ctrl))
            Next
            Return result
        End Function

        ''' <summary>
        ''' Puts DAB162 at index par into NewSystemDABrate. The table is sparse, so only the listed
        ''' indices hold nonzero values.
        ''' </summary>
        Public Shared Sub GetDAB162(ByVal par As Object)

            ' Upper bound 2601 gives 2602 slots. An unlisted index such as 1005 returns 0, and an
            ' index above 2601 throws IndexOutOfRangeException.
            DAB162 = New Double(2601) {}
            DAB162(501) = 4.65
            DAB162(502) = 2.55
            DAB162(503) = 1.7
            DAB162(1001) = 8.1
            DAB162(1002) = 4.45
            DAB162(1003) = 3
            DAB162(1004) = 2.3
            DAB162(1006) = 1.7
            DAB162(1501) = 10.7
            DAB162(1502) = 5.9
            DAB162(1503) = 4
            DAB162(1504) = 3.05
            DAB162(1506) = 2.25
            DAB162(1508) = 1.75
            DAB162(1510) = 1.55
            DAB162(2001) = 12.65
            DAB162(2002) = 7
            DAB162(2003) = 4.75
            DAB162(2004) = 3.65
            DAB162(2006) = 2.65
            DAB162(2008) = 2.1
            DAB162(2010) = 1.85
            DAB162(2012) = 1.6
            DAB162(2501) = 14.15
            DAB162(2502) = 7.85
            DAB162(2503) = 5.3
            DAB162(2504) = 4.05
            DAB162(2506) = 3
            DAB162(2508) = 2.35
            DAB162(2510) = 2.05
            DAB162(2512) = 1.8
            DAB162(2516) = 1.45

            'Old System
            DAB162(501) = 4.65
            DAB162(502) = 2.55
            DAB162(503) = 1.7
            DAB162(1001) = 8.1
            DAB162(1002) = 4.45
            DAB162(1003) = 3
            DAB162(1004) = 2.3
            DAB162(1006) = 1.7
            DAB162(1501) = 10.7
            DAB162(1502) = 5.9
            DAB162(1503) = 4
            DAB162(1504) = 3.05
            DAB162(1506) = 2.25
            DAB162(1508) = 1.75
            DAB162(1510) = 1.55
            DAB162(2001) = 12.65
            DAB162(2002) = 7
            DAB162(2003) = 4.75
            DAB162(2004) = 3.65
            DAB162(2006) = 2.65
            DAB162(2008) = 2.1
            DAB162(2010) = 1.85
            DAB162(2012) = 1.6
            DAB162(2501) = 14.15
            DAB162(2502) = 7.85
            DAB162(2503) = 5.3
            DAB162(2504) = 4.05
            DAB162(2506) = 3
            DAB162(2508) = 2.35
            DAB162(2510) = 2.05
            DAB162(2512) = 1.8
            DAB162(2516) = 1.45

            ' For example, par = 1504 gives 3.05 and par = 2516 gives 1.45.
            NewSystemDABrate = DAB162(par)

        End Sub
    End Class

End Module
