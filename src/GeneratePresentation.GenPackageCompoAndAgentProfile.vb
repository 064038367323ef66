' Copies premium figures for one proposal from the inputtopresentation table into
' packagecompocombos, and loads the agent's profile into form fields. GenPackageCompo picks the
' premium columns by the payment mode stored in ModeStoredForCombo. It works against the
' m.strConnXLDB database, filtering by the class values xpsrno1, xpsrno2 and xcsrno, and calls
' UpdatePackageCompoCombosWithZeros once its own connection is closed. GetAgentProfile reads from
' the separate m.strConnAgent database and only fills agent fields, so the two methods touch
' different fields.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits Form


    ''' <summary>
    ''' Each insert is an INSERT ... SELECT, so the database does the arithmetic, and the row filter
    ''' comes from the class values xpsrno1, xpsrno2 and xcsrno. Each row holds the period premium
    ''' per cover, the sum for the period in xtotalprm, and xtotalprmannualised, which is that
    ''' period total times the number of payments a year.
    ''' </summary>
    Private Sub GenPackageCompo(ByVal PSRNO1, ByVal PSRNO2, ByVal CSRNO)
        Dim mystring As String
        mystring = ""
        ' The connection is opened up front for every branch, including the single-premium branch,
        ' which closes it at once and opens its own.
        Dim myconn As New OleDbConnection(m.strConnXLDB)
        If myconn.State = ConnectionState.Closed Then
            myconn.Open()
        End If
        ' Only the first character of the mode picks this branch, so any mode beginning with "S"
        ' takes the single-premium path. Other modes pass through separate If blocks, and at most
        ' one matches because they test different leading characters (Y, H, Q) or different
        ' five-character prefixes (M-ECS, M-ORD). A mode matching none inserts nothing but still
        ' reaches the zero update.
        If Not Mid(ModeStoredForCombo, 1, 1) = "S" Then
            If Mid(ModeStoredForCombo, 1, 1) = "Y" Then
                Dim mystring5 As String
                ' mystring holds the shared column-list prefix; each branch appends its own column
                ' tail and SELECT.
                mystring = "insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno,xplancode,xpolterm, xppt, xmode,"
                ' Yearly: the annualised total is the same sum as the period total, since there is
                ' one payment a year. xpwbprm is the sum of the two PWB premium columns, and
                ' xtotalprm adds all six premium columns.
                mystring5 = mystring & " xbasesa, xbaseprm,xaccsa, xaccprm, xtrsa, xtrprm, xcirsa, xcirprm, xpwbprm, xtotalprm,xtotalprmannualised)" & _
                           " select  PSRNo1,PSRNo2,CSRNo,PlanCode,PolicyTerm,PremiumTerm,'Y',BaseSumAssured,BaseYlyPremium,AccSumAssured,AccYlyPremium,TermSumAssured,TRYlyPremium,CIRSumAssured,CIRYlyPremium,(CIRPWBYlyPremium+CHLDPWBYlyPremium),(BaseYlyPremium+AccYlyPremium+TRYlyPremium+CIRYlyPremium+CIRPWBYlyPremium+CHLDPWBYlyPremium),(BaseYlyPremium+AccYlyPremium+TRYlyPremium+CIRYlyPremium+CIRPWBYlyPremium+CHLDPWBYlyPremium)" & _
                           " from inputtopresentation where psrno1 =? and psrno2 =? and csrno=" & xcsrno & ""

                ' OleDb binds "?" markers by position, not name, so the two AddWithValue calls
                ' must stay in psrno1-then-psrno2 order to match the WHERE clause; xcsrno is
                ' concatenated into the SQL text instead of bound. If(x, "") sends an empty string
                ' when the value is Nothing.
                Dim mycom11 As New OleDbCommand(mystring5, myconn)
                mycom11.Parameters.AddWithValue("?", If(xpsrno1, ""))
                mycom11.Parameters.AddWithValue("?", If(xpsrno2, ""))
                mycom11.ExecuteNonQuery()
                mycom11.Dispose()
                mycom11 = Nothing
            End If

            ' Plan code "186" gets its own half-yearly insert and skips the quarterly and monthly
            ' blocks below, so for that plan a Q or M mode inserts no row.
            If Not xPlanCode = "186" Then
                If Mid(ModeStoredForCombo, 1, 1) = "H" Then
                    Dim mystringH As String
                    mystring = "insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno,xplancode,xpolterm, xppt, xmode,"
                    ' Half-yearly annualised total is the period total doubled, e.g. a half-yearly
                    ' total of 2,500 gives 5,000.
                    mystringH = mystring & " xbasesa, xbaseprm,xaccsa, xaccprm, xtrsa, xtrprm, xcirsa, xcirprm, xpwbprm, xtotalprm,xtotalprmannualised)" & _
                               " select  PSRNo1,PSRNo2,CSRNo,PlanCode,PolicyTerm,PremiumTerm,'H',BaseSumAssured,BaseHlyPremium,AccSumAssured,AccHlyPremium,TermSumAssured,TRHlyPremium,CIRSumAssured,CIRHlyPremium,(CIRPWBHlyPremium+CHLDPWBHlyPremium),(BaseHlyPremium+AccHlyPremium+TRHlyPremium+CIRHlyPremium+CIRPWBHlyPremium+CHLDPWBHlyPremium), ((BaseHlyPremium+AccHlyPremium+TRHlyPremium+CIRHlyPremium+CIRPWBHlyPremium+CHLDPWBHlyPremium)*2) from inputtopresentation where psrno1 =? and psrno2 =? and csrno=" & xcsrno & ""
                    Dim mycom3 As New OleDbCommand(mystringH, myconn)
                    mycom3.Parameters.AddWithValue("?", If(xpsrno1, ""))
                    mycom3.Parameters.AddWithValue("?", If(xpsrno2, ""))
                    mycom3.ExecuteNonQuery()
                    mycom3.Dispose()
                    mycom3 = Nothing
                End If
            Else
                ' For plan 186 in half-yearly mode the base premium comes from BaseQlyPremium and
                ' every rider and PWB column is written as 0. Both totals come from that one
                ' premium: BaseQlyPremium of 1,200 gives xtotalprm 1,200 and xtotalprmannualised
                ' 2,400.
                If Mid(ModeStoredForCombo, 1, 1) = "H" Then
                    Dim mystringH As String
                    mystring = "insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno,xplancode,xpolterm, xppt, xmode,"
                    mystringH = mystring & " xbasesa, xbaseprm,xaccsa, xaccprm, xtrsa, xtrprm, xcirsa, xcirprm, xpwbprm, xtotalprm,xtotalprmannualised)" & _
                               " select  PSRNo1,PSRNo2,CSRNo,PlanCode,PolicyTerm,PremiumTerm,'H',BaseSumAssured,BaseQlyPremium,0,0,0,0,0,0,0,(BaseqlyPremium), ((BaseQlyPremium)*2) from inputtopresentation where psrno1 =? and psrno2 =? and csrno=" & xcsrno & ""
                    Dim mycom22 As New OleDbCommand(mystringH, myconn)
                    mycom22.Parameters.AddWithValue("?", If(xpsrno1, ""))
                    mycom22.Parameters.AddWithValue("?", If(xpsrno2, ""))
                    mycom22.ExecuteNonQuery()
                    mycom22.Dispose()
                    mycom22 = Nothing
                End If
            End If


            If Not xPlanCode = "186" Then
                If Mid(ModeStoredForCombo, 1, 1) = "Q" Then
                    Dim mystringQ As String
                    mystring = "insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno,xplancode,xpolterm, xppt, xmode,"
                    ' Quarterly: annualised is the period total times 4, so a quarterly total of
                    ' 1,000 becomes 4,000.
                    mystringQ = mystring & " xbasesa, xbaseprm,xaccsa, xaccprm, xtrsa, xtrprm, xcirsa, xcirprm, xpwbprm, xtotalprm, xtotalprmannualised)" & _
                               " select  PSRNo1,PSRNo2,CSRNo,PlanCode,PolicyTerm,PremiumTerm,'Q',BaseSumAssured,BaseQlyPremium,AccSumAssured,AccQlyPremium,TermSumAssured,TRQlyPremium,CIRSumAssured,CIRQlyPremium,(CIRPWBQlyPremium+CHLDPWBQlyPremium),(BaseQlyPremium+AccQlyPremium+TRQlyPremium+CIRQlyPremium+CIRPWBQlyPremium+CHLDPWBQlyPremium),((BaseQlyPremium+AccQlyPremium+TRQlyPremium+CIRQlyPremium+CIRPWBQlyPremium+CHLDPWBQlyPremium)*4) from inputtopresentation where psrno1 =? and psrno2 =? and csrno=" & xcsrno & ""
                    Dim mycom4 As New OleDbCommand(mystringQ, myconn)
                    mycom4.Parameters.AddWithValue("?", If(xpsrno1, ""))
                    mycom4.Parameters.AddWithValue("?", If(xpsrno2, ""))
                    mycom4.ExecuteNonQuery()
                    mycom4.Dispose()
                    mycom4 = Nothing
                End If

                ' Monthly modes compare five characters, so "M-ECS" and "M-ORD" read different
                ' premium column sets (MLYECS and MLYORD) while both multiply by 12. For example,
                ' a monthly total of 300 becomes 3,600, and the mode column stores the
                ' five-character code itself.
                If Mid(ModeStoredForCombo, 1, 5) = "M-ECS" Then
                    Dim mystringM As String
                    mystring = "insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno,xplancode,xpolterm, xppt, xmode,"
                    mystringM = mystring & " xbasesa, xbaseprm,xaccsa, xaccprm, xtrsa, xtrprm, xcirsa, xcirprm, xpwbprm, xtotalprm, xtotalprmannualised)" & _
                               " select  PSRNo1,PSRNo2,CSRNo,PlanCode,PolicyTerm,PremiumTerm,'M-ECS',BaseSumAssured,BaseMLYECSPremium,AccSumAssured,AccMLYECSPremium,TermSumAssured,TRMLYECSPremium,CIRSumAssured,CIRMLYECSPremium,(CIRPWBMLYECSPremium+CHLDPWBMLYECSPremium),(BaseMLYECSPremium+AccMLYECSPremium+TRMLYECSPremium+CIRMLYECSPremium+CIRPWBMLYECSPremium+CHLDPWBMLYECSPremium),((BaseMLYECSPremium+AccMLYECSPremium+TRMLYECSPremium+CIRMLYECSPremium+CIRPWBMLYECSPremium+CHLDPWBMLYECSPremium)*12) from inputtopresentation where psrno1 =? and psrno2 =? and csrno=" & xcsrno & ""
                    Dim mycom44 As New OleDbCommand(mystringM, myconn)
                    mycom44.Parameters.AddWithValue("?", If(xpsrno1, ""))
                    mycom44.Parameters.AddWithValue("?", If(xpsrno2, ""))
                    mycom44.ExecuteNonQuery()
                    mycom44.Dispose()
                    mycom44 = Nothing
                End If

                If Mid(ModeStoredForCombo, 1, 5) = "M-ORD" Then
                    Dim mystringM As String
                    mystring = "insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno,xplancode,xpolterm, xppt, xmode,"
                    mystringM = mystring & " xbasesa, xbaseprm,xaccsa, xaccprm, xtrsa, xtrprm, xcirsa, xcirprm, xpwbprm, xtotalprm, xtotalprmannualised)" & _
                               " select  PSRNo1,PSRNo2,CSRNo,PlanCode,PolicyTerm,PremiumTerm,'M-ORD',BaseSumAssured,BaseMLYORDPremium,AccSumAssured,AccMLYORDPremium,TermSumAssured,TRMLYORDPremium,CIRSumAssured,CIRMLYORDPremium,(CIRPWBMLYORDPremium+CHLDPWBMLYORDPremium),(BaseMLYORDPremium+AccMLYORDPremium+TRMLYORDPremium+CIRMLYORDPremium+CIRPWBMLYORDPremium+CHLDPWBMLYORDPremium),((BaseMLYORDPremium+AccMLYORDPremium+TRMLYORDPremium+CIRMLYORDPremium+CIRPWBMLYORDPremium+CHLDPWBMLYORDPremium)*12) from inputtopresentation where psrno1 =? and psrno2 =? and csrno=" & xcsrno & ""
                    Dim mycom44 As New OleDbCommand(mystringM, myconn)
                    mycom44.Parameters.AddWithValue("?", If(xpsrno1, ""))
                    mycom44.Parameters.AddWithValue("?", If(xpsrno2, ""))
                    mycom44.ExecuteNonQuery()
                    mycom44.Dispose()
                    mycom44 = Nothing
                End If
            End If
            ' The connection is closed before UpdatePackageCompoCombosWithZeros runs, so this
            ' method holds no open connection during that call.
            myconn.Close()
            myconn.Dispose()
            myconn = Nothing
            UpdatePackageCompoCombosWithZeros()
        Else
            ' The single-premium path closes the shared connection without having used it and
            ' opens a fresh one below.
            myconn.Close()
            myconn.Dispose()
            Dim sqlX As String
            ' The single-premium insert lists no xpwbprm column, and its total sums only the Base,
            ' Acc, TR and CIR single premiums. The annualised figure equals that total, since the
            ' premium is paid once.
            sqlX = "insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno,xplancode,xpolterm, xppt, xmode,"
            sqlX = sqlX & " xbasesa, xbaseprm,xaccsa, xaccprm, xtrsa, xtrprm, xcirsa, xcirprm,  xtotalprm, xtotalprmannualised)" & _
                          " select  PSRNo1,PSRNo2,CSRNo,PlanCode,PolicyTerm,PremiumTerm,'Single',BaseSumAssured,BaseSinglePremium,AccSumAssured,AccSinglePremium,TermSumAssured,TRSinglePremium,CIRSumAssured,CIRSinglePremium,(BaseSinglePremium+AccSinglePremium+TRSinglePremium+CIRSinglePremium),(BaseSinglePremium+AccSinglePremium+TRSinglePremium+CIRSinglePremium) from inputtopresentation where psrno1 =? and psrno2 =? and csrno=" & xcsrno & ""

            Dim myconSinglePremiumCombos As New OleDbConnection(m.strConnXLDB)
            If myconSinglePremiumCombos.State = ConnectionState.Closed Then
                myconSinglePremiumCombos.Open()
            End If
            Dim myCmSinglePremiumCombos As New OleDbCommand(sqlX, myconSinglePremiumCombos)
            myCmSinglePremiumCombos.Parameters.AddWithValue("?", If(xpsrno1, ""))
            myCmSinglePremiumCombos.Parameters.AddWithValue("?", If(xpsrno2, ""))
            myCmSinglePremiumCombos.ExecuteNonQuery()
            myCmSinglePremiumCombos.Dispose()
            myCmSinglePremiumCombos = Nothing
            myconSinglePremiumCombos.Close()
            myconSinglePremiumCombos.Dispose()
            myconSinglePremiumCombos = Nothing
            ' Both branches end with the same zero update after their inserts, so it runs for
            ' whatever mode was stored.
            UpdatePackageCompoCombosWithZeros()
        End If
    End Sub
    ''' <summary>
    ''' Fills the agent fields from the first row of agentprofile in the m.strConnAgent database;
    ''' any further rows are not read.
    ''' </summary>
    Private Sub GetAgentProfile()
        Dim sql As String
        sql = "select * from agentprofile"
        Dim myconn As New OleDbConnection(m.strConnAgent)
        ' A newly created connection is always closed, so this check falls through and the
        ' connection is opened on the next line.
        If Not myconn.State = ConnectionState.Open Then
        Else
            myconn.Close()
        End If
        myconn.Open()
        Dim mycom As New OleDbCommand(sql, myconn)
        Dim Myrea As OleDbDataReader
        Myrea = mycom.ExecuteReader
        Try
        ' Only this single Read is made, so only the first row the query returns is used.
        Myrea.Read()
        ' Each column is copied only when not DBNull, so a null column leaves the field holding
        ' whatever value it had before this call rather than clearing it.
        If Not IsDBNull(Myrea.Item("AgntFirstName")) Then
            AgentFName = Convert.ToString(Myrea.Item("AgntFirstName"))
        End If
        If Not IsDBNull(Myrea.Item("AgntMiddleName")) Then
            AgentmnAME = Convert.ToString(Myrea.Item("AgntMiddleName"))
        End If
        If Not IsDBNull(Myrea.Item("AgntlastName")) Then
            AgentLName = Convert.ToString(Myrea.Item("AgntlastName"))
        End If
        If Not IsDBNull(Myrea.Item("AgntEmail")) Then
            AgentEmail = Convert.ToString(Myrea.Item("AgntEmail"))
        End If
        If Not IsDBNull(Myrea.Item("AgntMobilNo")) Then
            AgentMobile = Convert.ToString(Myrea.Item("AgntMobilNo"))
        End If
        If Not IsDBNull(Myrea.Item("AgntPhNo")) Then
            AgentTelephone = Convert.ToString(Myrea.Item("AgntPhNo"))
        End If
        If Not IsDBNull(Myrea.Item("AgntPhNo2")) Then
            AgentTelephone2 = Convert.ToString(Myrea.Item("AgntPhNo2"))
        End If
        If Not IsDBNull(Myrea.Item("AgntPhNo3")) Then
            AgentTelephone3 = Convert.ToString(Myrea.Item("AgntPhNo3"))
        End If
        If Not IsDBNull(Myrea.Item("AgntAddLine1")) Then
            Agentaddress1 = Convert.ToString(Myrea.Item("AgntAddLine1"))
        End If
        If Not IsDBNull(Myrea.Item("AgntAddLine2")) Then
            Agentaddress2 = Convert.ToString(Myrea.Item("AgntAddLine2"))
        End If
        If Not IsDBNull(Myrea.Item("AgntAddLine3")) Then
            Agentaddress3 = Convert.ToString(Myrea.Item("AgntAddLine3"))
        End If
        If Not IsDBNull(Myrea.Item("AgntAddPin")) Then
            Agentpincode = Convert.ToString(Myrea.Item("AgntAddPin"))
        End If
        If Not IsDBNull(Myrea.Item("Agencyshortname")) Then
            AgentCompany = Convert.ToString(Myrea.Item("Agencyshortname"))
        End If
        If Not IsDBNull(Myrea.Item("website")) Then
            AgentWebSite = Convert.ToString(Myrea.Item("website"))
        End If
        ' The m_ fields take the remaining profile columns as strings, converted and null-checked
        ' the same way as the contact fields above.
        If Not IsDBNull(Myrea.Item("BranchManager")) Then
            m_brM = Convert.ToString(Myrea.Item("BranchManager"))
        End If
        If Not IsDBNull(Myrea.Item("ChairMan")) Then
            m_ChM = Convert.ToString(Myrea.Item("Chairman"))
        End If
        If Not IsDBNull(Myrea.Item("DistinguishedClub")) Then
            m_DisC = Convert.ToString(Myrea.Item("DistinguishedClub"))
        End If
        If Not IsDBNull(Myrea.Item("DivisionalManager")) Then
            m_DivM = Convert.ToString(Myrea.Item("DivisionalManager"))
        End If
        If Not IsDBNull(Myrea.Item("lic")) Then
            m_Lic = Convert.ToString(Myrea.Item("lic"))
        End If
        If Not IsDBNull(Myrea.Item("LIRT")) Then
            m_Lirt = Convert.ToString(Myrea.Item("LIRT"))
        End If
        If Not IsDBNull(Myrea.Item("MDRT")) Then
            m_mdrt = Convert.ToString(Myrea.Item("MDRT"))
        End If
        If Not IsDBNull(Myrea.Item("MDRT_new1")) Then
            m_mdrtnew1 = Convert.ToString(Myrea.Item("MDRT_new1"))
        End If
        If Not IsDBNull(Myrea.Item("MDRT_new2")) Then
            m_mdrtnew2 = Convert.ToString(Myrea.Item("MDRT_new2"))
        End If
        If Not IsDBNull(Myrea.Item("ZonalManager")) Then
            m_zonM = Convert.ToString(Myrea.Item("ZonalManager"))
        End If
        Finally
            ' The Finally closes the reader before its connection, and runs even if a column
            ' lookup throws, for example when a named column is absent from the table.
            Myrea.Close()
            myconn.Close()
        End Try
    End Sub

End Class
