' Looks up rate and factor values from an OLE DB database, works out ages from dd/mm/yyyy strings,
' and drives the policy-selection combo boxes. The Find and get lookup methods each open their own
' connection from Module8.u.strConnXLDB and run a query with positional ? parameters. Most of them
' store the first matching value in a form-level field such as FABrate, SVrate or gmv165, writing
' 0 when no row matches, so callers read that field after the call. The combo handlers cascade:
' the policy-master choice resets the family and customer lists, family refills customers,
' customer refills policies, and policy fills the plan fields.
Imports System.Data
Imports System.Data.OleDb
Imports System.Math

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

#Region "FindFABMoneyBack"
    ''' <summary>
    ''' Finds the FAB rate whose safrom..sato band contains the sum assured for the given term. For
    ''' example, a sum assured of 150000 matches a row with safrom 100000 and sato 199999.
    ''' Non-numeric input becomes 0 through Val.
    ''' </summary>
    Private Sub FindFABMoneyBack(ByVal xSA, ByVal xPolTerm)
        Dim strSQL As String = ""
        strSQL = "select FAB from FABMoneyBack WHERE safrom <= ? AND sato >= ?"
        strSQL = strSQL & " and term = ?"
        Dim conCardexXLDB As OleDbConnection
        conCardexXLDB = New OleDbConnection(Module8.u.strConnXLDB)
        If conCardexXLDB.State = ConnectionState.Closed Then conCardexXLDB.Open()


        Dim cmdGetProductCommand As OleDbCommand
        cmdGetProductCommand = New OleDbCommand(strSQL, conCardexXLDB)
        ' OLE DB binds parameters by position, not by name, so these must be added in the order of
        ' the ? marks. The same sum assured fills both bounds of the band test.
        cmdGetProductCommand.Parameters.AddWithValue("@safrom", Val(xSA))
        cmdGetProductCommand.Parameters.AddWithValue("@sato", Val(xSA))
        cmdGetProductCommand.Parameters.AddWithValue("@term", Val(xPolTerm))

        Dim DTR1 As OleDbDataReader
        DTR1 = cmdGetProductCommand.ExecuteReader
        ' The result of Read is ignored and HasRows decides the outcome; if several rows match,
        ' only the first is used.
        Call DTR1.Read()
        If DTR1.HasRows = False Then
            FABrate = 0
        Else
            FABrate = DTR1.Item("FAB")
        End If
        DTR1.Close()
        DTR1 = Nothing
        cmdGetProductCommand.Dispose()
        cmdGetProductCommand = Nothing
        conCardexXLDB.Close()
        conCardexXLDB.Dispose()
        conCardexXLDB = Nothing
    End Sub
#End Region
#Region "FindPaidUpFactorMB"
    ''' <summary>
    ''' Looks up the paid-up factor by plan and duration into PaidUpFactorMB, or 0 when there is no
    ''' match.
    ''' </summary>
    Private Sub FindPaidUpFactorMB(ByVal xplan, ByVal PaidUpDurationMB)
        Dim strSQL As String = ""
        strSQL = "select Paidupfactor from PaidUpValuesMoneyBack WHERE planno=?"
        strSQL = strSQL & " and duration=?"
        Dim conCardexXLDB As OleDbConnection
        conCardexXLDB = New OleDbConnection(Module8.u.strConnXLDB)
        If conCardexXLDB.State = ConnectionState.Closed Then conCardexXLDB.Open()


        Dim cmdGetProductCommand As OleDbCommand
        cmdGetProductCommand = New OleDbCommand(strSQL, conCardexXLDB)
        ' The plan is bound here as text, while getLArate binds it as a number through Val, so the
        ' two tables are queried with different parameter types.
        cmdGetProductCommand.Parameters.AddWithValue("@planno", CStr(xplan))
        cmdGetProductCommand.Parameters.AddWithValue("@duration", Val(PaidUpDurationMB))

        Dim DTR1 As OleDbDataReader
        DTR1 = cmdGetProductCommand.ExecuteReader
        Call DTR1.Read()
        If DTR1.HasRows = False Then
            PaidUpFactorMB = 0
        Else
            PaidUpFactorMB = DTR1.Item("PaidUpFactor")
        End If
        DTR1.Close()
        DTR1 = Nothing
        cmdGetProductCommand.Dispose()
        cmdGetProductCommand = Nothing
        conCardexXLDB.Close()
        conCardexXLDB.Dispose()
        conCardexXLDB = Nothing
    End Sub
#End Region
#Region "FindSVRate"
    ''' <summary>
    ''' Stores the svvalue for the policy term and duration in SVrate, or 0 when no row matches.
    ''' </summary>
    Private Sub FindSVrate(ByVal xpolterm, ByVal Durationinyrs)
        Dim strSQL As String
        strSQL = "select svvalue from svtable  where term =? and duration=?"
        Dim conCardexXLDB As OleDbConnection
        conCardexXLDB = New OleDbConnection(Module8.u.strConnXLDB)
        If conCardexXLDB.State = ConnectionState.Closed Then conCardexXLDB.Open()
        Dim cmdGetProductCommand As OleDbCommand
        cmdGetProductCommand = New OleDbCommand(strSQL, conCardexXLDB)
        cmdGetProductCommand.Parameters.AddWithValue("@term", Val(xpolterm))
        cmdGetProductCommand.Parameters.AddWithValue("@duration", Val(Durationinyrs))
        Dim DTR1 As OleDbDataReader
        DTR1 = cmdGetProductCommand.ExecuteReader
        Call DTR1.Read()
        If DTR1.HasRows = False Then
            SVrate = 0
        Else
            SVrate = DTR1.Item("svvalue")
        End If
        DTR1.Close()
        DTR1 = Nothing
        cmdGetProductCommand.Dispose()
        cmdGetProductCommand = Nothing
        conCardexXLDB.Close()
        conCardexXLDB.Dispose()
        conCardexXLDB = Nothing
    End Sub
#End Region
#Region "FindSVrateWL"
    ''' <summary>
    ''' Looks up svtableWL by age and term into SVfactorWL; the second argument is bound to the term
    ''' column.
    ''' </summary>
    Private Sub FindSVrateWL(ByVal agetoday, ByVal DurationInYrs)
        Dim strSQL As String
        strSQL = "select svfactor from svtableWL  where age =? and term=?"
        Dim conCardexXLDB As OleDbConnection
        conCardexXLDB = New OleDbConnection(Module8.u.strConnXLDB)
        If conCardexXLDB.State = ConnectionState.Closed Then conCardexXLDB.Open()
        Dim cmdGetProductCommand As OleDbCommand
        cmdGetProductCommand = New OleDbCommand(strSQL, conCardexXLDB)
        cmdGetProductCommand.Parameters.AddWithValue("@age", Val(agetoday))
        cmdGetProductCommand.Parameters.AddWithValue("@term", Val(DurationInYrs))
        Dim DTR1 As OleDbDataReader
        DTR1 = cmdGetProductCommand.ExecuteReader
        Call DTR1.Read()
        If DTR1.HasRows = False Then
            SVfactorWL = 0
        Else
            SVfactorWL = DTR1.Item("svfactor")
        End If
        conCardexXLDB.Close()
        conCardexXLDB.Dispose()
        conCardexXLDB = Nothing
    End Sub
#End Region
#Region "getage"
    ''' <summary>
    ''' Computes AgeToday from a dd/mm/yyyy birth date against today, borrowing 30 days per month
    ''' and 12 months per year, then rounds up once more than 5 months have passed. Example: birth
    ''' day 15 month 8, today day 10 month 3. The day borrows to 40 and the month drops to 2. The
    ''' month then borrows to 14 and the year drops by one, so diffMM is 6 and the age gets one year
    ''' added.
    ''' </summary>
    Private Sub getage(ByVal xdob)
        Dim ddtoday As String = Today.Day
        Dim mmtoday As String = Today.Month
        Dim yyyytoday As String = Today.Year
        ' Fixed Mid positions assume a two-digit day and month with separators at positions 3 and
        ' 6.
        Dim DOBdd As String = Mid(xdob, 1, 2)
        Dim DOBmm As String = Mid(xdob, 4, 2)
        Dim DOByyyy As String = Mid(xdob, 7, 4)
        If Val(ddtoday) < Val(DOBdd) Then
            ddtoday = Val(ddtoday) + 30
            mmtoday = Val(mmtoday) - 1
        End If
        ' The subtractions rely on implicit string-to-number conversion and write the form-level
        ' diffDD, diffMM and diffYYYY fields.
        diffDD = ddtoday - DOBdd
        If Val(mmtoday) < Val(DOBmm) Then
            mmtoday = mmtoday + 12
            yyyytoday = yyyytoday - 1
        End If
        diffMM = mmtoday - DOBmm
        diffYYYY = yyyytoday - DOByyyy
        ' Only the month remainder decides rounding; diffDD is computed but does not affect the
        ' age.
        If diffMM <= 5 Then
            AgeToday = diffYYYY
        Else
            AgeToday = diffYYYY + 1
        End If
    End Sub
#End Region
#Region "getEntryAge"
    ''' <summary>
    ''' Uses the same borrowing and 5-month rounding as getage, but measures against the
    ''' commencement date xdoc and stores the result in EntryAge.
    ''' </summary>
    Private Sub getEntryAge(ByVal xdob, ByVal xdoc)
        Dim docDD As String = Mid(xdoc, 1, 2)
        Dim docMM As String = Mid(xdoc, 4, 2)
        Dim docYYYY As String = Mid(xdoc, 7, 4)

        Dim DOBdd As String = Mid(xdob, 1, 2)
        Dim DOBmm As String = Mid(xdob, 4, 2)
        Dim DOByyyy As String = Mid(xdob, 7, 4)
        ' These locals shadow the form fields of the same names, so this method leaves the shared
        ' diff values unchanged.
        Dim diffDD, diffMM, diffYYYY As Integer
        diffDD = 0
        diffMM = 0
        diffYYYY = 0
        If Val(docDD) < Val(DOBdd) Then
            docDD = Val(docDD) + 30
            docMM = Val(docMM) - 1
        End If
        diffDD = docDD - DOBdd
        If Val(docMM) < Val(DOBmm) Then
            docMM = docMM + 12
            docYYYY = docYYYY - 1
        End If
        diffMM = docMM - DOBmm
        diffYYYY = docYYYY - DOByyyy
        If diffMM <= 5 Then
            EntryAge = diffYYYY
        Else
            EntryAge = diffYYYY + 1
        End If
    End Sub
#End Region
#Region "getEntryAge113"
    ''' <summary>
    ''' Takes the date parts already split out and returns the age, also storing it in EntryAge113.
    ''' The parameters are ByVal, so the borrowing adjustments stay local to this call.
    ''' </summary>
    Private Function getentryage113(ByVal docDD113, ByVal docMM113, ByVal docYYYY113, ByVal DOBdd113, ByVal DOBmm113, ByVal DOByyyy113)
        If docDD113 < DOBdd113 Then
            docDD113 = docDD113 + 30
            docMM113 = docMM113 - 1
        End If
        diffDD = docDD113 - DOBdd113
        If docMM113 < DOBmm113 Then
            docMM113 = docMM113 + 12
            docYYYY113 = docYYYY113 - 1
        End If
        diffMM = docMM113 - DOBmm113
        diffYYYY = docYYYY113 - DOByyyy113
        ' Below 19 completed years there is no rounding up. For example, 18 years 9 months gives
        ' 18, while 19 years 9 months gives 20.
        If diffYYYY < 19 Then
            EntryAge113 = diffYYYY
        ElseIf diffMM <= 5 Then
            EntryAge113 = diffYYYY
        Else
            EntryAge113 = diffYYYY + 1
        End If
        Return EntryAge113
    End Function
#End Region
#Region "getGMV165"
    ''' <summary>
    ''' Reads the Matsa value for the entry age and term into gmv165, or 0 when no row matches.
    ''' </summary>
    Private Sub getGMV165(ByVal EntryAge, ByVal DurationInYrs)
        Dim sSqlStr As String = ""
        Dim conCardexXLDB As New OleDbConnection(Module8.u.strConnXLDB)
        sSqlStr = "select Matsa from  JeevanSaralMatValues where "
        sSqlStr = sSqlStr & "( age=?) and ("
        sSqlStr = sSqlStr & " term =?)"
        If conCardexXLDB.State = ConnectionState.Closed Then conCardexXLDB.Open()
        Dim cmdGetProductCommand As New OleDbCommand(sSqlStr, conCardexXLDB)
        cmdGetProductCommand.Parameters.AddWithValue("@age", Val(EntryAge))
        cmdGetProductCommand.Parameters.AddWithValue("@term", Val(DurationInYrs))
        Dim DTR1 As OleDbDataReader
        DTR1 = cmdGetProductCommand.ExecuteReader
        Call DTR1.Read()
        If DTR1.HasRows = False Then
            gmv165 = 0
        Else
            gmv165 = DTR1.Item("matsa")
        End If
        DTR1.Close()
        DTR1 = Nothing
        cmdGetProductCommand.Dispose()
        cmdGetProductCommand = Nothing
        conCardexXLDB.Close()
        conCardexXLDB.Dispose()
        conCardexXLDB = Nothing
    End Sub
#End Region
#Region "Get LA Rate"
    ''' <summary>
    ''' Returns the LA value for the plan, duration and MorD flag, defaulting to 0. It has no
    ''' declared return type, so the Double comes back as Object.
    ''' </summary>
    Private Function getLArate(ByVal Plancode As String, ByVal iForFAB As Int32, ByVal MorD As String)
        Dim iFABrate As Double = 0
        Dim strSQL As String = "select LA from LAtable where plan=?  and duration=? and MorD=?"
        Dim conCardexXLDB As New OleDbConnection(Module8.u.strConnXLDB)
        If conCardexXLDB.State = ConnectionState.Closed Then conCardexXLDB.Open()
        Dim cmdGetProductCommand As New OleDbCommand(strSQL, conCardexXLDB)
        ' Val turns a code such as "814" into 814, and non-numeric text into 0.
        cmdGetProductCommand.Parameters.AddWithValue("@plan", Val(Plancode))
        cmdGetProductCommand.Parameters.AddWithValue("@duration", iForFAB)
        ' A Nothing flag is bound as an empty string rather than null.
        cmdGetProductCommand.Parameters.AddWithValue("@MorD", If(MorD, ""))
        Dim DTR1 As OleDbDataReader
        DTR1 = cmdGetProductCommand.ExecuteReader
        Call DTR1.Read()
        If DTR1.HasRows = True Then
            iFABrate = DTR1.Item("LA")
        End If
        cmdGetProductCommand.Dispose()
        cmdGetProductCommand = Nothing
        conCardexXLDB.Close()
        conCardexXLDB.Dispose()
        conCardexXLDB = Nothing
        Return iFABrate
    End Function
#End Region
    ''' <summary>
    ''' Advances PB1 one step and resets it to zero after every tenth call, so the bar cycles during
    ''' long runs; stepcount keeps the count between calls.
    ''' </summary>
    Private Sub PB()
        PB1.PerformStep()
        stepcount += 1
        If stepcount = 10 Then
            stepcount = 0
            PB1.Value = 0
        End If

    End Sub
    ''' <summary>
    ''' A selection starting with "S" hides the family and customer controls and lists all policies.
    ''' Any other selection shows those controls and reloads both lists.
    ''' </summary>
    Private Sub ComboPolMasterPresent_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPolMasterPresent.SelectedIndexChanged
        If Mid(ComboPolMasterPresent.Text, 1, 1) <> "S" Then
            ' The lists and codes are cleared before reloading so entries from the previous
            ' selection do not remain.
            ComboFamily.Items.Clear()
            ComboFamily.Text = ""
            txtFamilyCode.Text = ""

            LoadFamilyCombo()
            ComboFamily.Visible = True
            ComboCustomer.Visible = True
            txtFamilyCode.Visible = True
            txtCustomerCode.Visible = True
            Label2.Visible = True
            Label3.Visible = True
            ComboCustomer.Items.Clear()
            ComboCustomer.Text = ""
            txtCustomerCode.Text = ""
            FillCustomerCombo()
        Else
            ComboFamily.Visible = False
            ComboCustomer.Visible = False
            txtFamilyCode.Visible = False
            txtCustomerCode.Visible = False
            Label2.Visible = False
            Label3.Visible = False
            ComboPolicy.Text = ""
            ComboPolicy.Items.Clear()
            FillAllPoliciesinCombo()
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected policy from NewPolicyMaster into the plan, term, PPT, sum assured, mode,
    ''' DOC and FUP fields. When the number is not found, the fields keep their earlier values.
    ''' </summary>
    Private Sub ComboPolicy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPolicy.SelectedIndexChanged
        Dim cmdFindPolicy As OleDbCommand
        Dim conAgentListing As New OleDbConnection(Module8.u.strConnAgent)
        If conAgentListing.State = ConnectionState.Closed Then
            conAgentListing.Open()
        End If
        Dim strSelectPolicy As String = "select * from NewPolicyMaster where PolicyNumber=?"
        cmdFindPolicy = New OleDbCommand(strSelectPolicy, conAgentListing)
        cmdFindPolicy.Parameters.AddWithValue("@PolicyNumber", ComboPolicy.Text)
        Dim DTRPolicy As OleDbDataReader
        DTRPolicy = cmdFindPolicy.ExecuteReader
        If Not DTRPolicy.Read() Then
            DTRPolicy.Close()
            cmdFindPolicy.Dispose()
            conAgentListing.Close()
            conAgentListing.Dispose()
            Exit Sub
        End If
        txtPlan.Text = DTRPolicy.Item("PlanCode")
        txtPolTerm.Text = DTRPolicy.Item("Term")
        txtPPT.Text = DTRPolicy.Item("PPT")
        txtSA.Text = DTRPolicy.Item("SumAssured")
        ' Only the first character of the stored mode is kept for the combo.
        ComboMode.Text = Mid(DTRPolicy.Item("Mode"), 1, 1)
        ' DOC and FUP are stored as dd/mm/yyyy; txtFUP takes the FUP's mm/yyyy.
        txtDOC.Text = DTRPolicy.Item("DOC")
        txtFUP.Text = Mid(DTRPolicy.Item("FUP"), 4, 7)
        cmdFindPolicy.Dispose()
        cmdFindPolicy = Nothing
        conAgentListing.Close()
        conAgentListing.Dispose()
        conAgentListing = Nothing
    End Sub

    ''' <summary>
    ''' The first six characters of the family entry are used as the family code; the customer
    ''' selection is then reset and its list refilled.
    ''' </summary>
    Private Sub ComboFamily_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboFamily.SelectedIndexChanged
        txtFamilyCode.Text = Mid(ComboFamily.Text, 1, 6)
        txtCustomerCode.Text = ""
        ComboCustomer.Text = ""
        FillCustomerCombo()
    End Sub

    ''' <summary>
    ''' The first six characters of the customer entry become the customer code, and the policy list
    ''' is cleared and refilled for that customer.
    ''' </summary>
    Private Sub ComboCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCustomer.SelectedIndexChanged
        txtCustomerCode.Text = Mid(ComboCustomer.Text, 1, 6)
        ComboPolicy.Items.Clear()
        ComboPolicy.Text = ""
        FillPolicyCombo()
    End Sub
End Class
