' Validates the calculator's policy inputs and fills the form's policy and customer lists from the
' agent database. It also looks up bonus and FAB rates from a second database. DoValidation checks
' fields in a fixed order and stops at the first bad field with a message and focus; some mode and
' date problems are only flagged and reported after that chain. The fill routines share the
' form-level count and policynumbers array, and FillCustomerCombo resets count before calling
' FillPolicyComboForEntireFamily once per family member, so their policies accumulate. The rate
' lookups return nothing and store their results in BonuscurrentRate and FABrate.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks term, PPT, mode, SA, commencement date and FUP in that order; each ElseIf stops at
    ''' the first failure. A PPT/mode mismatch, a FUP year before 1956 or a FUP earlier than
    ''' commencement only sets a flag, reported at the end. Valid dates are rewritten zero-padded
    ''' into their text boxes. Example: DOC "05/03/2010" gives 3 + 12*2010 = 24123 and FUP "02/2010"
    ''' gives 2 + 24120 = 24122, so the FUP is earlier and is reported.
    ''' </summary>
    Private Sub DoValidation()
        Dim FUPMMYYYY As Boolean
        Dim FActualFromDOC As Boolean 'flag to detect if it is actually from DOC

        Dim FSingleModeDOC As Boolean
        Dim FRegularModeDOC As Boolean

        Dim DOCMM As String
        Dim DOCYYYY As String
        Dim DOCDD As String
        Dim FUPMM As String
        Dim FUPYYYY As String

        FUPMMYYYY = False
        FActualFromDOC = False

        FSingleModeDOC = False
        FRegularModeDOC = False

        If txtPolTerm.Text = "" Then
            MsgBox("Policy Term Blank", MsgBoxStyle.Information, strCompany)
            txtPolTerm.Focus()
        ElseIf Not IsNumeric(txtPolTerm.Text) Then
            MsgBox("Policy Term invalid", MsgBoxStyle.Information, strCompany)
            txtPolTerm.Focus()
        ElseIf Val(txtPolTerm.Text) < 5 Then
            MsgBox("Pol Term < 5", MsgBoxStyle.Information, strCompany)
            txtPolTerm.Focus()
        ElseIf txtPPT.Text = "" Then
            MsgBox("PPT Blank", MsgBoxStyle.Information, strCompany)
            txtPPT.Focus()
        ElseIf Not IsNumeric(txtPPT.Text) Then
            MsgBox("PPT invalid ", MsgBoxStyle.Information, strCompany)
            txtPPT.Focus()
        ElseIf Val(txtPPT.Text) = 0 Then
            MsgBox("PPT = 0", MsgBoxStyle.Information, strCompany)
            txtPPT.Focus()
        ElseIf Val(txtPPT.Text) > Val(txtPolTerm.Text) Then
            MsgBox("PPT invalid", MsgBoxStyle.Information, strCompany)
            txtPPT.Focus()
        ElseIf UCase(ComboMode.Text) <> "Y" And UCase(ComboMode.Text) <> "H" And UCase(ComboMode.Text) <> "Q" And UCase(ComboMode.Text) <> "M" And UCase(ComboMode.Text) <> "S" Then
            MsgBox("Mode incorrect", MsgBoxStyle.Information, strCompany)
            ComboMode.Focus()
        Else
            ' Upper-casing the combo text lets every later comparison against "S" ignore the case
            ' the user typed.
            ComboMode.Text = UCase(ComboMode.Text)
            ' A PPT of 1 needs single mode S; any other mode sets the flag and skips the remaining
            ' checks.
            If Val(txtPPT.Text) = 1 Then FSingleModeDOC = ComboMode.Text <> "S"
            If Not FSingleModeDOC Then
                ' A PPT above 1 needs a regular mode, so S here sets the flag and skips the
                ' remaining checks.
                If Val(txtPPT.Text) > 1 Then FRegularModeDOC = ComboMode.Text = "S"
                If Not FRegularModeDOC Then

                    'Date of Commencement must always be present to calculate LSM Surrender Val
                    If txtSA.Text = "" Then
                        MsgBox("SA Blank", MsgBoxStyle.Information, strCompany)
                        txtSA.Focus()
                    ElseIf IsNumeric(txtSA.Text) = True Then
                        Dim ActualMonthFromDate, ActualMonthFromFUP As Integer
                        ActualMonthFromDate = 0
                        ActualMonthFromFUP = 0
                        ' The commencement date is read at fixed positions as dd/mm/yyyy; Mid
                        ' returns a shorter or empty piece when the text is too short.
                        DOCDD = Mid(txtDOC.Text, 1, 2)
                        DOCMM = Mid(txtDOC.Text, 4, 2)
                        DOCYYYY = Mid(txtDOC.Text, 7, 4)
                        If DOCDD <> "" Then
                            ' Padding only applies when the text is a single character, e.g. "5"
                            ' becomes "05".
                            If DOCDD.Length < 2 Then DOCDD = "0" & DOCDD
                            ' The range test comes before IsNumeric, and Val of text such as "ab"
                            ' is 0, so most non-numeric days are caught here with the "Incorrect"
                            ' message.
                            If Val(DOCDD) <= 0 Or Val(DOCDD) > 31 Then
                                MsgBox("Date - DD Incorrect", MsgBoxStyle.Information, strCompany)
                                txtDOC.Focus()
                            ElseIf Not IsNumeric(DOCDD) Then
                                MsgBox("DOC -DD incorrect", MsgBoxStyle.Information, strCompany)
                                txtDOC.Focus()

                            ElseIf DOCMM <> "" Then
                                If DOCMM.Length < 2 Then DOCMM = "0" & DOCMM
                                If Val(DOCMM) <= 0 Or Val(DOCMM) > 12 Then
                                    MsgBox("Date - MM incorrect", MsgBoxStyle.Information, strCompany)
                                    txtDOC.Focus()
                                ElseIf Not IsNumeric(DOCMM) Then
                                    MsgBox("DOC - MM incorrect", MsgBoxStyle.Information, strCompany)
                                    txtDOC.Focus()

                                ElseIf DOCYYYY.Length >= 4 Then
                                    ' Years are accepted from 1956 up to the current year.
                                    If Val(DOCYYYY) < 1956 Or Val(DOCYYYY) > Today.Year Then
                                        MsgBox("Year of Commencement Incorrect", MsgBoxStyle.Information, strCompany)
                                        txtDOC.Focus()
                                    ElseIf IsNumeric(DOCYYYY) = True Then
                                        txtDOC.Text = DOCDD & "/" & DOCMM & "/" & DOCYYYY
                                        ' Counting months as month + 12*year turns the date into
                                        ' one integer, so commencement and FUP can be ordered with
                                        ' a single comparison.
                                        ActualMonthFromDate = Val(DOCMM) + 12 * Val(DOCYYYY)

                                        ' The FUP is read at fixed positions as mm/yyyy.
                                        FUPMM = Mid(txtFUP.Text, 1, 2)
                                        FUPYYYY = Mid(txtFUP.Text, 4, 4)
                                        If FUPMM <> "" Then
                                            If FUPMM.Length < 2 Then FUPMM = "0" & FUPMM
                                            ' Month 0 passes this range check only for mode S, unlike
                                            ' the month of commencement.
                                            If Val(FUPMM) < 0 Or (Val(FUPMM) = 0 And ComboMode.Text <> "S") Or Val(FUPMM) > 12 Then
                                                MsgBox("FUP- MM incorrect", MsgBoxStyle.Information, strCompany)
                                                txtFUP.Focus()
                                            ElseIf IsNumeric(FUPMM) = False Then
                                                MsgBox("FUP-MM invalid", MsgBoxStyle.Information, strCompany)
                                                txtFUP.Focus()
                                            ElseIf IsNumeric(FUPYYYY) Then
                                                ' here we have to see if payment of next premium is due on FUP of Monthly mode to be on next month due
                                                If ComboMode.Text <> "S" Then FUPMMYYYY = Val(FUPYYYY) < 1956 ' added logic
                                                ' FUPMMYYYY can only be set for modes other than S,
                                                ' so in mode S the FUP is always stored once its
                                                ' year is numeric.
                                                If FUPMMYYYY = False Then
                                                    txtFUP.Text = FUPMM & "/" & FUPYYYY
                                                    ActualMonthFromFUP = Val(FUPMM) + Val(FUPYYYY) * 12
                                                    ' For mode S the FUP is never compared with the
                                                    ' commencement month.
                                                    If ComboMode.Text <> "S" Then FActualFromDOC = ActualMonthFromFUP < ActualMonthFromDate
                                                End If
                                            Else
                                                MsgBox("FUP-YYYY invalid", MsgBoxStyle.Information, strCompany)
                                                txtFUP.Focus()
                                            End If
                                        Else
                                            MsgBox("FUP-MM Incorrect", MsgBoxStyle.Information, strCompany)
                                            txtFUP.Focus()
                                        End If
                                    Else
                                        MsgBox("DOC incorrect -YYYY", MsgBoxStyle.Information, strCompany)
                                        txtDOC.Focus()
                                    End If
                                Else
                                    MsgBox("Date of commencement incorrect", MsgBoxStyle.Information, strCompany)
                                    txtDOC.Focus()
                                End If
                            Else
                                MsgBox("Date of Commencement Incorrect", MsgBoxStyle.Information, strCompany)
                                txtDOC.Focus()
                            End If
                        Else
                            MsgBox("Date of Commencement Incorrect", MsgBoxStyle.Information, strCompany)
                            txtDOC.Focus()
                        End If
                    Else
                        MsgBox("SA invalid", MsgBoxStyle.Information, strCompany)
                        txtSA.Focus()
                    End If
                End If
            End If
        End If

        ' At most one of these flags can be true, and only when the chain above showed no message;
        ' FActualFromDOC is tested first.
        If FActualFromDOC = True Then
            FActualFromDOC = False
            MsgBox("FUP date or Commencement date incorrect", MsgBoxStyle.Information, strCompany)
        Else
            If FUPMMYYYY = True Then
                FUPMMYYYY = False
                MsgBox("FUP - YYYY incorrect", MsgBoxStyle.Information, strCompany)
                txtFUP.Focus()
            End If
            If FRegularModeDOC = True Then
                FRegularModeDOC = False
                MsgBox("Mode incorrect - should be Y/H/Q/M", MsgBoxStyle.Information, strCompany)
                ComboMode.Focus()
            End If
            If FSingleModeDOC = True Then
                FSingleModeDOC = False
                MsgBox("Mode incorrect - should be S", MsgBoxStyle.Information, strCompany)
                ComboMode.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears ComboPolicy and refills it, storing each policy number from index 1 of policynumbers.
    ''' count ends as the number of rows read.
    ''' </summary>
    Private Sub FillAllPoliciesinCombo()

        Dim ocmd As OleDb.OleDbCommand
        Dim oCon As OleDb.OleDbConnection
        Dim oReader As OleDb.OleDbDataReader
        Dim ex As Exception
        Dim Query, PlanCode As String

        ' Resetting count makes the refill store policy numbers from index 1 again.
        count = 0
        ComboPolicy.Items.Clear()

        oCon = New OleDbConnection(strConnAgent)
        If oCon.State = ConnectionState.Closed Then oCon.Open()

        PlanCode = ""

        If txtSelectedPlan.Text <> "" Then PlanCode = txtSelectedPlan.Text Else PlanCode = ""
        ' A plan code of exactly two characters gets a leading zero, e.g. "21" becomes "021"; any
        ' other length is used as typed, and an empty box lists every policy.
        If Len(txtSelectedPlan.Text) <> 2 Then PlanCode = txtSelectedPlan.Text Else PlanCode = "0" & PlanCode
        Query = ""
        If PlanCode = "" Then
            Query = "select * from NewPolicyMaster order by PolicyNumber"
        Else
            ' Only the unfiltered query sorts by policy number.
            Query = "select * from NewPolicyMaster where PlanCode=?"
        End If

        ocmd = New OleDbCommand(Query, oCon)
        ' OLE DB binds ? placeholders by position, so the parameter name is only a label.
        If PlanCode <> "" Then ocmd.Parameters.AddWithValue("PlanCode", PlanCode)
        oReader = ocmd.ExecuteReader

        If oReader.HasRows Then
            Do While oReader.Read

                ComboPolicy.Items.Add(oReader("PolicyNumber"))
                count = count + 1
                ' An exception from the array store is ignored, so the combo still gets the item
                ' and count still advances.
                Try
                    policynumbers(count) = oReader("PolicyNumber")

                Catch ex
                End Try
            Loop

        End If

        ocmd.Dispose()
        ocmd = Nothing

        oCon.Close()
        oCon.Dispose()
        oCon = Nothing

    End Sub

    ''' <summary>
    ''' Clears both combos, then lists either every customer or only those in the family code. When
    ''' filtering by family, it also collects their codes and rebuilds ComboPolicy from all of their
    ''' policies.
    ''' </summary>
    Private Sub FillCustomerCombo()
        Dim ocmd As OleDb.OleDbCommand
        Dim oCon As OleDb.OleDbConnection
        Dim oReader As OleDb.OleDbDataReader
        Dim Query, customername As String

        CustomerCount = 0

        ComboCustomer.Items.Clear()
        ComboPolicy.Items.Clear()
        ComboCustomer.Text = ""
        ComboPolicy.Text = ""

        oCon = New OleDbConnection(strConnAgent)
        If oCon.State = ConnectionState.Closed Then oCon.Open()

        Query = ""
        If txtFamilyCode.Text <> "" Then
            Query = "select * from CustomerMaster where trim(CustomerFamilycode) =?"
        Else
            Query = "select * from customermaster order by customername"
        End If

        ocmd = New OleDbCommand(Query, oCon)
        If txtFamilyCode.Text <> "" Then ocmd.Parameters.AddWithValue("CustomerFamilycode", Trim(txtFamilyCode.Text))
        oReader = ocmd.ExecuteReader
        Do While oReader.Read
            ' The code is padded with spaces to ten characters before the name, e.g. code "123" is
            ' followed by seven spaces; address parts follow after ".." separators.
            customername = oReader("CustomerCode").ToString + Space(10 - Len(oReader("customerCode").ToString)) + oReader("CustomerName") + ".." + oReader("Customeradd01") + oReader("CustomerStreetCol") & ".." & oReader("CustomerCity")
            ComboCustomer.Items.Add(customername)
            If txtFamilyCode.Text <> "" Then
                CustomerCount = CustomerCount + 1
                ' Codes are stored from index 1, and only while filtering by family, since only
                ' then are they used below.
                SelectedCustomerCodes(CustomerCount) = oReader("customercode")
            End If
        Loop

        ocmd.Dispose()
        ocmd = Nothing

        oCon.Close()
        oCon.Dispose()
        oCon = Nothing
        ' now we have to combine the policy numbers for selected customers here:
        If txtFamilyCode.Text <> "" Then
            Dim CCode As Integer
            CCode = 0
            ' count is reset once before the loop, so each member's policies are appended to
            ' policynumbers after the previous member's.
            count = 0
            ' Walks the stored codes from the last one read back to the first; CustomerCount ends
            ' at zero.
            Do While CustomerCount > 0
                CCode = SelectedCustomerCodes(CustomerCount)
                FillPolicyComboForEntireFamily(CCode)
                CustomerCount = CustomerCount - 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Lists the policies whose CusCode matches the trimmed customer code box. It appends to
    ''' ComboPolicy without clearing it, while count and policynumbers restart from index 1.
    ''' </summary>
    Private Sub FillPolicyCombo()
        Dim ocmd As OleDb.OleDbCommand
        Dim oCon As OleDb.OleDbConnection
        Dim oReader As OleDb.OleDbDataReader
        Dim Query, policyno As String

        count = 0
        oCon = New OleDb.OleDbConnection(strConnAgent)

        If oCon.State = ConnectionState.Closed Then oCon.Open()

        Query = "select * from NewPolicyMaster where CusCode =?"


        ocmd = New OleDb.OleDbCommand(Query, oCon)
        ocmd.Parameters.AddWithValue("CusCode", Trim(txtCustomerCode.Text))
        oReader = ocmd.ExecuteReader

        Do While oReader.Read
            policyno = oReader("PolicyNumber")
            ComboPolicy.Items.Add(policyno)
            count = count + 1
            'the following was added for transfer purposes
            policynumbers(count) = oReader("PolicyNumber")
        Loop
        oCon.Close()
        oCon.Dispose()
        oCon = Nothing
    End Sub

    ''' <summary>
    ''' Adds one customer's policies that have DownloadType1 '1', DownloadType2 '0' and
    ''' DownloadType3 '3'. It neither clears the combo nor resets count, so repeated calls
    ''' accumulate under the caller's control.
    ''' </summary>
    Private Sub FillPolicyComboForEntireFamily(ByVal CC As Object)
        'instead of filling all policies for a selected customer we should fill the policies for the entire 
        'family for a selected poicy holder

        Dim ocmd As OleDb.OleDbCommand
        Dim oCon As OleDb.OleDbConnection
        Dim oReader As OleDb.OleDbDataReader
        Dim Query, policyno As String


        oCon = New OleDb.OleDbConnection(strConnAgent)

        If oCon.State = ConnectionState.Closed Then oCon.Open()

        Query = "select * from NewPolicyMaster where PMcustomercode =? and DownloadType1='1' and DownloadType2='0' and DownloadType3='3'"

        ocmd = New OleDb.OleDbCommand(Query, oCon)
        ' The code is passed as a string regardless of the type the caller supplies.
        ocmd.Parameters.AddWithValue("PMcustomercode", CStr(CC))
        oReader = ocmd.ExecuteReader

        Do While oReader.Read
            policyno = oReader("PolicyNumber")
            ComboPolicy.Items.Add(policyno)
            count = count + 1
            'the following was added for transfer purposes
            policynumbers(count) = oReader("PolicyNumber")
        Loop

        ocmd.Dispose()
        ocmd = Nothing

        oCon.Close()
        oCon.Dispose()
        oCon = Nothing
    End Sub

    ''' <summary>
    ''' Plans whose numeric value is 2, 5 or 8 get a fixed rate of "70", so "02" also qualifies; any
    ''' other plan asks Bonus2013 with the term first and the plan second.
    ''' </summary>
    Private Sub FindCurrentBonusRate(ByVal xPlan As Object, ByVal xpolterm As Object, ByVal xppt As Object)
        If Val(xPlan) <> 2 And Val(xPlan) <> 5 And Val(xPlan) <> 8 Then
            BonuscurrentRate = Bonus2013(xpolterm, xPlan) ' contains code to get bonus rates for all the years.
        Else
            BonuscurrentRate = "70"
        End If

    End Sub
    ''' <summary>
    ''' Finds the bonus rate for a plan whose term band contains the policy term, storing 0 when no
    ''' row matches.
    ''' </summary>
    Private Sub FindCurrentBonusRateMB(ByVal xPlan As Object, ByVal xpolterm As Object, ByVal xppt As Object)
        'In 2006 code was plan MB21, MB25 etc and now only for 2011 it is 21, 25 .... 2006 input should be Prefix 0 to plan
        Dim WPBconn As OleDbConnection
        Dim WPBcommand As OleDbCommand
        Dim WPBreader As OleDbDataReader
        Dim xPlan1 As String
        Dim WPBquery As String

        ' Val then CStr strips leading zeros, so input "021" is looked up as plan "21".
        xPlan1 = CStr(Val(xPlan))
        xPlan = xPlan1.ToString
        WPBquery = "select BonusRate from bonus_sach_rates2007 where plan=?"
        WPBquery = WPBquery & " and "
        ' Both placeholders receive the same term, selecting the row where minpolterm <= term <=
        ' maxpolterm.
        WPBquery = WPBquery & " minpolterm <= ? and maxpolterm >=?"

        WPBconn = New OleDbConnection(strConnXLDB)
        If WPBconn.State = ConnectionState.Closed Then WPBconn.Open()
        WPBcommand = New OleDbCommand(WPBquery, WPBconn)
        WPBcommand.Parameters.AddWithValue("plan", CStr(xPlan))
        WPBcommand.Parameters.AddWithValue("minpolterm", Val(xpolterm))
        WPBcommand.Parameters.AddWithValue("maxpolterm", Val(xpolterm))
        WPBreader = WPBcommand.ExecuteReader
        ' Only the first matching row is used; HasRows tells whether the query returned any row at
        ' all.
        WPBreader.Read()
        If WPBreader.HasRows = False Then
            BonuscurrentRate = 0
        Else
            BonuscurrentRate = WPBreader("BonusRate")
        End If
        WPBconn.Close()
    End Sub

    ''' <summary>
    ''' Looks up the FAB for the sum-assured band containing SA and the exact policy term, storing
    ''' it in FABrate or 0 when no row matches.
    ''' </summary>
    Private Sub FindFAB(ByVal xSA As Object, ByVal xPolTerm As Object)
        Dim FABconn As OleDbConnection
        Dim FABreader As OleDbDataReader
        Dim FABcommand As OleDbCommand
        Dim FABquery As String
        FABquery = "select FAB from FAB_sach_2007 WHERE safrom <= ? AND sato >= ?"
        FABquery = FABquery & " and polterm = ?"
        FABconn = New OleDbConnection(strConnXLDB)
        If FABconn.State = ConnectionState.Closed Then FABconn.Open()
        FABcommand = New OleDbCommand(FABquery, FABconn)
        ' The same SA fills both bounds, so a row is chosen when safrom <= SA <= sato, e.g. SA
        ' 150000 matches a band from 100000 to 199999.
        FABcommand.Parameters.AddWithValue("safrom", Val(xSA))
        FABcommand.Parameters.AddWithValue("sato", Val(xSA))
        FABcommand.Parameters.AddWithValue("polterm", Val(xPolTerm))
        FABreader = FABcommand.ExecuteReader
        ' Only the first matching row's FAB is read.
        FABreader.Read()
        If FABreader.HasRows = False Then
            FABrate = 0
        Else
            FABrate = FABreader("FAB")
        End If
        FABcommand.Dispose()
        FABcommand = Nothing
        FABconn.Close()
        FABconn.Dispose()
        FABconn = Nothing

    End Sub

End Class
