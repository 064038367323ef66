' Turns the plans ticked in grid D1 into input rows for a presentation window and keeps
' serial-number bookkeeping for multi-plan presentations, all through OleDb against the databases
' named by m's connection strings. btnGenerationPresentation1 validates the entries, counts the
' ticked rows, and sends one row to EnterSingle or several to EnterMulti; both empty and refill
' singledoublepresentations, looking up each entry age with GetEntryAge. For several plans,
' InitialiseComboControls then reserves a serial number, stamps it on every staged row, copies
' those rows into the linker table and marks the number used. Each helper opens and closes its own
' connection, so the order of calls carries the state.
Imports System.Data.OleDb
Imports System.String
Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Cleared at the start of EnterMulti and set only when a ticked row's plan code is not
    ''' numeric; btnGenerationPresentation1 reads it right after EnterMulti returns to decide
    ''' whether to stop.
    ''' </summary>
    Private MultiInputFailed As Boolean

    ''' <summary>
    ''' Totals the sums assured of earlier policies for the current m.CSRNO into the four *_P text
    ''' boxes. The boxes are reset to "0" first, so a customer with no earlier policies shows zeros
    ''' instead of stale totals.
    ''' </summary>
    Private Sub AddPreviousPolicies()
        txtTSA_P.Text = "0"
        txtTACCSA_P.Text = "0"
        txtTTRSA_P.Text = "0"
        txtTCIRSA_P.Text = "0"
        Dim cmdEarlier As OleDb.OleDbCommand
        Dim connEarlier As OleDb.OleDbConnection
        Dim DrEarlier As OleDb.OleDbDataReader
        Dim strsql2 As String
        ' The customer number is joined straight into the SQL text, so m.CSRNO must hold a value
        ' the database can read as a literal.
        strsql2 = ("select * from EarlierPolicies where  Xcsrno=" & m.CSRNO)
        connEarlier = New OleDb.OleDbConnection(m.strConnAgent)
        If connEarlier.State = ConnectionState.Closed Then connEarlier.Open()
        cmdEarlier = New OleDb.OleDbCommand(strsql2, connEarlier)
        DrEarlier = cmdEarlier.ExecuteReader
        ' Each pass parses the box with Val, adds the column and writes the number back as text.
        ' Rows with xBaseSA 100000 and 50000 leave txtTSA_P at "150000".
        Do While DrEarlier.Read

            ' Unlike the other three columns, xBaseSA has no DBNull check here.
            txtTSA_P.Text = Val(txtTSA_P.Text) + DrEarlier("xBaseSA")
            ' A null rider or accident sum adds 0, so that row still counts toward the other
            ' totals.
            If IsDBNull((DrEarlier("xaccsa"))) Then
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + 0
            Else
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + DrEarlier("xAccSA")
            End If
            If IsDBNull(DrEarlier("Xtrsa")) Then
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + 0
            Else
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + DrEarlier("Xtrsa")
            End If
            If IsDBNull(DrEarlier("xcirsa")) Then
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + 0
            Else
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + DrEarlier("xCIRSA")
            End If
        Loop
        cmdEarlier.Dispose()
        cmdEarlier = Nothing
        connEarlier.Close()
        connEarlier.Dispose()
        connEarlier = Nothing
    End Sub
    ''' <summary>
    ''' Appends the next serial number to the control table. It takes the current maximum plus one,
    ''' or 1 when the table is empty, so a maximum of 7 inserts 8.
    ''' </summary>
    Private Sub AddSerialNumberToControlTable()
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim Dr As OleDb.OleDbDataReader
        Dim LastAvailableNumber As Integer
        Dim cmd1 As OleDb.OleDbCommand
        Dim strsql As String
        LastAvailableNumber = 0
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        strsql = "select Max(comboserialnumber) as LastNumber from CombocontrolserialnumberTable"
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(strsql, conn)
        Dr = cmd.ExecuteReader
        Dr.Read()
        ' MAX over an empty table returns a single row holding DBNull rather than no row, which is
        ' why the Read result is not checked.
        If Not IsDBNull(Dr("LastNumber")) Then
            LastAvailableNumber = Dr("Lastnumber") + 1
        Else
            LastAvailableNumber = 1
        End If
        strsql = "insert into Combocontrolserialnumbertable (ComboserialNumber) values ( " & LastAvailableNumber & ")"
        cmd1 = New OleDb.OleDbCommand(strsql, conn)
        cmd1.ExecuteNonQuery()
        conn.Close()
        conn.Dispose()
        conn = Nothing
        cmd.Dispose()
        cmd.Dispose()
        cmd1.Dispose()
        cmd1 = Nothing
    End Sub
    ''' <summary>
    ''' The limit checks below only turn the box red and show a message; generation goes on
    ''' regardless. Only a non-numeric tax slab or no ticked plan stops it before the presentation
    ''' window opens.
    ''' </summary>
    Private Sub btnGenerationPresentation1()

        Dim flag As Boolean
        Dim MI, FirstFound, FirstFoundRow, Plans As Integer
        If Val(txtTACCSA_T.Text) > 5000000 Then
            MsgBox("Accident Sum Assured is more then 50,00,000.", MsgBoxStyle.Information, m.strCompany)
            txtTACCSA_T.ForeColor = System.Drawing.Color.Red


        End If
        If Val(txtTTRSA_T.Text) > 2500000 Then
            MsgBox("Term Rider Sum Assured is more then 25,00,000.", MsgBoxStyle.Information, m.strCompany)
            txtTTRSA_T.ForeColor = System.Drawing.Color.Red


        End If
        If Val(txtTCIRSA_T.Text) > 500000 Then
            MsgBox("CIR Sum Assured is more then 5,00,000.", MsgBoxStyle.Information, m.strCompany)
            txtTCIRSA_T.ForeColor = System.Drawing.Color.Red


        End If

        If IsNumeric(ComboTaxRate.Text) = True Then
            ' The arrays are indexed by grid row number, so grid rows beyond 102 have no slot.
            ReDim m.xxPSRNO1(0 To 102)
            ReDim m.xxCSRNO(0 To 102)
            ReDim m.xxPSRNO2(0 To 102)

            For MI = 0 To 100
                m.xxPSRNO1(MI) = ""
                m.xxPSRNO2(MI) = ""
                m.xxCSRNO(MI) = 0
            Next

            m.PFP = 0

            FirstFoundRow = 0
            FirstFound = 0
            flag = False
            ' This loop stops before the last grid row. Column 11 is the tick box, and columns 7,
            ' 8 and 9 of each ticked row are stored under that row's index. When the loop ends,
            ' FirstFoundRow is the last ticked row it saw.
            Do While m.PFP < D1.RowCount - 1
                If Not IsNothing(D1.Item(7, m.PFP).Value) Then
                    If D1.Item(11, m.PFP).Value = True Then
                        FirstFoundRow = m.PFP
                        m.xxPSRNO1(m.PFP) = D1.Item(7, m.PFP).Value
                        m.xxPSRNO2(m.PFP) = D1.Item(8, m.PFP).Value
                        m.xxCSRNO(m.PFP) = D1.Item(9, m.PFP).Value

                        flag = True

                    End If
                End If

                m.PFP = m.PFP + 1
            Loop

            ' m.PFP is left pointing at the last ticked row rather than at the end of the grid.
            m.PFP = FirstFoundRow
            If flag = True Then

                Plans = -1
                FirstFound = 0
                FirstFoundRow = 0
                ' This second pass counts ticked rows and also checks the final grid row, because
                ' Plans is raised before it is used and reaches RowCount - 1.
                Do While Plans < D1.RowCount - 1
                    Plans = Plans + 1
                    If Not IsNothing(D1.Item(7, Plans).Value) Then
                        If D1.Item(11, Plans).Value = True Then
                            FirstFoundRow = Plans
                            FirstFound = FirstFound + 1
                        End If
                    End If


                Loop
                ' One tick takes the single path. Any other count, in practice two or more because
                ' flag is already true, takes the multi path.
                If FirstFound <> 1 Then
                    EnterMulti()
                    If MultiInputFailed Then Exit Sub
                Else
                    EnterSingle(FirstFoundRow)
                End If

                If IsNumeric(ComboTaxRate.Text) = True Then

                    ' Closing an open presentation window first means Show reopens it with the
                    ' newly staged rows and settings.
                    If GeneratePresentation.Visible = True Then GeneratePresentation.Close()

                    m.TaxSlabSaved = ComboTaxRate.Text
                    ' Only the multi path reserves a serial number and builds linker rows, and
                    ' this happens before the window is shown. m.MultiBit carries the choice to
                    ' the presentation as "Y" or "N".
                    If FirstFound <> 1 Then
                        m.MultiBit = "Y"
                        InitialiseComboControls()
                        GeneratePresentation.Show()

                    Else
                        m.MultiBit = "N"

                        GeneratePresentation.Show()
                    End If
                Else
                    MsgBox("Please enter valid income tax slab", MsgBoxStyle.Information, m.strCompany)
                    ComboTaxRate.Focus()
                End If
                Exit Sub
            Else
                MsgBox("Please select a plan in the right most column", MsgBoxStyle.Information, m.strCompany)
            End If

        Else
            MsgBox("Please enter valid income tax slab", MsgBoxStyle.Information, m.strCompany)
            ComboTaxRate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Stamps the given serial number on every row of singledoublepresentations, since the UPDATE
    ''' has no WHERE. It then copies all those rows into the linker table, so it relies on
    ''' EnterMulti having just emptied and refilled the staging table.
    ''' </summary>
    Private Sub BuildPresentationAndComboControlLinker(ByVal FirstUnusedSerialNumber)
        Dim sqlString As String
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        sqlString = "update singledoublepresentations set controlserialnumber=" & FirstUnusedSerialNumber
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(sqlString, conn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing

        ' form a sql string to insert row into container table
        Dim cmd1 As OleDb.OleDbCommand

        sqlString = "insert into combocontrolandPresentationLinker(ComboSerialNumber, PSRNo1, PSRNo2, csrno) " & "select controlserialnumber, xpsrno1, xpsrno2, xcsrno from singledoublepresentations"
        cmd1 = New OleDb.OleDbCommand(sqlString, conn)

        cmd1.ExecuteNonQuery()
        cmd1.Dispose()
        cmd1 = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing

    End Sub
    ''' <summary>
    ''' Removes the inputtopresentation rows matching all three keys. OleDb binds "?" placeholders
    ''' by position, so the parameters must be added in the order csrno, psrno1, psrno2.
    ''' </summary>
    Private Sub DelFromIPP(ByVal Dcsrno, ByVal Dpsrno1, ByVal Dpsrno2)
        Dim Sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Sql = "delete from inputtopresentation " & " where csrno=? and psrno1=? and psrno2=?"

        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(Sql, conn)
        cmd.Parameters.AddWithValue("?", Dcsrno)
        ' If(x, "") sends an empty string in place of Nothing, so a missing key matches rows whose
        ' key is empty.
        cmd.Parameters.AddWithValue("?", If(Dpsrno1, ""))
        cmd.Parameters.AddWithValue("?", If(Dpsrno2, ""))
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds singledoublepresentations from every ticked grid row, checking all rows including
    ''' the last. If a plan code is not numeric, it sets MultiInputFailed and returns at once,
    ''' leaving the rows already inserted in the table.
    ''' </summary>
    Private Sub EnterMulti()
        Dim AllPlans As Integer
        Dim intSA, intPolTerm, intY, intM As Integer
        Dim strPCode As String
        Dim strinserteq, logic, xpsrno1, xcsrno, intPPT As String
        Dim conEquo As OleDb.OleDbConnection

        Dim cmdEquo As OleDbCommand
        Dim LoanQ As String
        Logic = ""
        MultiInputFailed = False
        ' The staging table is emptied first so that only the current selection gets stamped and
        ' linked later.
        LoanQ = "delete from singledoublepresentations "

        conEquo = New OleDb.OleDbConnection(m.strConnXLDB)
        If conEquo.State = ConnectionState.Closed Then conEquo.Open()
        cmdEquo = New OleDb.OleDbCommand(LoanQ, conEquo)
        cmdEquo.ExecuteNonQuery()
        conEquo.Close()
        AllPlans = -1
        Do While AllPlans < D1.RowCount - 1
            AllPlans = AllPlans + 1
            If Not IsNothing(D1.Item(7, AllPlans).Value) Then
                If D1.Item(11, AllPlans).Value = True Then
                    xpsrno1 = D1.Item(7, AllPlans).Value
                    xcsrno = D1.Item(8, AllPlans).Value
                    intPolTerm = Val(D1.Item(9, AllPlans).Value)
                    ' Column 0 is read by fixed positions: characters 1–3 are the plan code, 5–6
                    ' and 8–9 are two numbers. For example, "814-21-12" gives "814", 21 and 12.
                    strPCode = Microsoft.VisualBasic.Mid(D1.Item(0, AllPlans).Value, 1, 3)
                    intY = Val(Microsoft.VisualBasic.Mid(D1.Item(0, AllPlans).Value, 5, 2))
                    intM = Val(Microsoft.VisualBasic.Mid(D1.Item(0, AllPlans).Value, 8, 2))
                    intPPT = D1.Item(1, AllPlans).Value
                    intSA = GetEntryAge(xpsrno1, xcsrno, intPolTerm)

                    If IsNumeric(strPCode) = True Then


                        ' Values bind by position, not by name. Column 8's value goes to xpsrno2,
                        ' column 9's to xcsrno, the plan code to xplancode, the two parsed numbers
                        ' to xpolterm and xppt, column 1 to xsa and the looked-up age to
                        ' xentryAge.
                        strinserteq = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values(?,?,?,?,?,?,?,?)"
                        Dim conEq As OleDb.OleDbConnection
                        Dim cmdEq As OleDbCommand
                        conEq = New OleDb.OleDbConnection(m.strConnXLDB)
                        If conEq.State = ConnectionState.Closed Then conEq.Open()

                        cmdEq = New OleDb.OleDbCommand(strinserteq, conEq)
                        cmdEq.Parameters.AddWithValue("?", If(xpsrno1, ""))
                        cmdEq.Parameters.AddWithValue("?", If(xcsrno, ""))
                        cmdEq.Parameters.AddWithValue("?", intPolTerm)
                        cmdEq.Parameters.AddWithValue("?", If(strPCode, ""))
                        cmdEq.Parameters.AddWithValue("?", intY)
                        cmdEq.Parameters.AddWithValue("?", intM)
                        cmdEq.Parameters.AddWithValue("?", intPPT)
                        cmdEq.Parameters.AddWithValue("?", intSA)

                        cmdEq.ExecuteNonQuery()
                        conEq.Close()
                        conEq.Dispose()
                        conEq = Nothing
                        cmdEq.Dispose()
                        cmdEq = Nothing
                    Else
                        MsgBox("Enter Multi : Input to Presentation", MsgBoxStyle.Information, m.strCompany)
                        MultiInputFailed = True
                        Exit Sub
                    End If
                End If

            End If

        Loop
    End Sub
    ''' <summary>
    ''' Single-plan version of EnterMulti for the given grid row. It also sets m.Name from column
    ''' 10. A non-numeric plan code here only shows a message: MultiInputFailed is not set, so the
    ''' caller still opens the presentation window.
    ''' </summary>
    Private Sub EnterSingle(ByVal Gridrow)
        Dim intY, intM, SA As Integer
        Dim strPCode As String
        Dim strinserteq, logic, xpsrno1, xpsrno2, intPPT As String
        Dim conEquo As OleDb.OleDbConnection
        Dim EntryAge As Integer
        Dim cmdEquo As OleDbCommand
        Dim LoanQ As String
        Logic = ""
        LoanQ = "delete from singledoublepresentations "
        conEquo = New OleDb.OleDbConnection(m.strConnXLDB)
        If conEquo.State = ConnectionState.Closed Then conEquo.Open()
        cmdEquo = New OleDb.OleDbCommand(LoanQ, conEquo)
        cmdEquo.ExecuteNonQuery()
        conEquo.Close()
        xpsrno1 = D1.Item(7, Gridrow).Value
        xpsrno2 = D1.Item(8, Gridrow).Value
        ' Column 9's value becomes both the third lookup key for GetEntryAge and the value bound
        ' to xcsrno below.
        SA = Val(D1.Item(9, Gridrow).Value)
        strPCode = Microsoft.VisualBasic.Mid(D1.Item(0, Gridrow).Value, 1, 3)
        intY = Val(Microsoft.VisualBasic.Mid(D1.Item(0, Gridrow).Value, 5, 2))
        intM = Val(Microsoft.VisualBasic.Mid(D1.Item(0, Gridrow).Value, 8, 2))


        intPPT = D1.Item(1, Gridrow).Value
        EntryAge = GetEntryAge(xpsrno1, xpsrno2, SA)
        m.Name = D1.Item(10, Gridrow).Value

        If IsNumeric(strPCode) = True Then


            strinserteq = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values(?,?,?,?,?,?,?,?)"
            Dim conEq As OleDb.OleDbConnection
            Dim cmdEq As OleDbCommand
            conEq = New OleDb.OleDbConnection(m.strConnXLDB)
            If conEq.State = ConnectionState.Closed Then conEq.Open()
            cmdEq = New OleDb.OleDbCommand(strinserteq, conEq)
            cmdEq.Parameters.AddWithValue("?", If(xpsrno1, ""))
            cmdEq.Parameters.AddWithValue("?", If(xpsrno2, ""))
            cmdEq.Parameters.AddWithValue("?", SA)
            cmdEq.Parameters.AddWithValue("?", If(strPCode, ""))
            cmdEq.Parameters.AddWithValue("?", intY)
            cmdEq.Parameters.AddWithValue("?", intM)
            cmdEq.Parameters.AddWithValue("?", intPPT)
            cmdEq.Parameters.AddWithValue("?", EntryAge)

            cmdEq.ExecuteNonQuery()
            cmdEq.Dispose()
            cmdEq = Nothing
            conEq.Close()
            conEq.Dispose()
            conEq = Nothing

        Else
            MsgBox("Enter Single : Input to Presentation", MsgBoxStyle.Information, m.strCompany)

        End If


    End Sub
    ''' <summary>
    ''' Returns the entryage of the first inputtopresentation row matching the three keys, with the
    ''' parameters bound in the SQL's order: psrno1, psrno2, csrno.
    ''' </summary>
    Private Function GetEntryAge(ByVal xpsrno1, ByVal xpsrno2, ByVal xcsrno)
        Dim SQL As String
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim Dr As OleDb.OleDbDataReader
        Dim strEntryAge
        SQL = "select entryage from inputtopresentation where psrno1=? and psrno2 =? and csrno=?"

        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(SQL, conn)
        cmd.Parameters.AddWithValue("?", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("?", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("?", xcsrno)
        Dr = cmd.ExecuteReader
        ' The Read result is not checked, so a matching row must exist; with no match, reading the
        ' column throws.
        Dr.Read()
        strEntryAge = Dr("entryage")
        GetEntryAge = strEntryAge
        Dr.Close()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()

    End Function
    ''' <summary>
    ''' Returns the lowest serial number whose use status is null or empty. This can be an older
    ''' unused number rather than the one just added.
    ''' </summary>
    Private Function GetUnUsedSerialNumber()
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim FirstAvailableNumber As Integer
        Dim Dr As OleDb.OleDbDataReader

        FirstAvailableNumber = 0
        sql = "select min(comboserialNumber)  as FirstAvailableNumber  from Combocontrolserialnumbertable where isnull(combousestatus) or combousestatus = ''"
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(sql, conn)
        Dr = cmd.ExecuteReader()
        Dr.Read()
        ' MIN with no qualifying rows would give DBNull and fail this Integer assignment. Callers
        ' avoid that by adding a fresh, unmarked number first.
        FirstAvailableNumber = Dr("firstavailablenumber")
        conn.Close()
        conn.Dispose()
        conn = Nothing
        cmd.Dispose()
        cmd = Nothing
        GetUnUsedSerialNumber = FirstAvailableNumber

    End Function
    ''' <summary>
    ''' The order matters. Adding a number guarantees that GetUnUsedSerialNumber finds one. Linking
    ''' happens before the number is marked 'Used', and marking it keeps later calls from handing
    ''' out the same number again.
    ''' </summary>
    Private Sub InitialiseComboControls()
        Dim UnusedSerialNumber As Integer
        AddSerialNumberToControlTable()
        UnusedSerialNumber = GetUnUsedSerialNumber()
        BuildPresentationAndComboControlLinker(UnusedSerialNumber)
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        sql = "update Combocontrolserialnumbertable set combousestatus = 'Used' where comboserialNumber=" & UnusedSerialNumber
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(sql, conn)
        cmd.ExecuteNonQuery()
        conn.Close()
        conn.Dispose()
        conn = Nothing
        cmd.Dispose()
        cmd = Nothing
    End Sub
End Class
