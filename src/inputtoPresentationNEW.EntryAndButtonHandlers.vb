' Collects the policies ticked in grid D1, writes them into the singledoublepresentations table
' and opens GeneratePresentation, warning when the entered rider sums exceed fixed limits. The
' Generate Presentation click drives all of it: it records the selected keys in shared arrays on
' m, then calls EnterSingle or EnterMulti to rebuild singledoublepresentations. When more than one
' row is ticked, it also runs InitialiseComboControls. That step creates a serial number in
' Combocontrolserialnumbertable, stamps it on the staged rows, copies them into
' combocontrolandPresentationLinker and marks the number Used. Each database step opens its own
' OleDb connection and closes it before returning, so no connection is shared between methods.
Imports System.Data.OleDb

Partial Public Class inputtoPresentationNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums every EarlierPolicies row whose Xcsrno equals m.CSRNO into four text boxes, which are
    ''' reset to "0" first so repeated calls do not accumulate. Val turns the current text back into
    ''' a number before each addition, so base amounts of 100000 and 250000 leave txtTSA_P showing
    ''' 350000.
    ''' </summary>
    Private Sub AddPreviousPolicies()
        txtTSA_P.Text = "0"
        txtTACCSA_P.Text = "0"
        txtTTRSA_P.Text = "0"
        txtTCIRSA_P.Text = "0"

        Dim strebiqueryp As String
        Dim cmdebiqueryp As OleDbCommand
        Dim cnebiqueryp As OleDbConnection
        Dim drebiqueryp As OleDbDataReader

        'Previous policies inforce
        strebiqueryp = "select * from EarlierPolicies where  Xcsrno=" & m.CSRNO

        ' Reads from m.strConnAgent, a different connection string from the m.strConnXLDB that
        ' every other method in this class uses.
        cnebiqueryp = New OleDbConnection(m.strConnAgent)
        If cnebiqueryp.State = ConnectionState.Closed Then
            cnebiqueryp.Open()
        End If

        cmdebiqueryp = New OleDbCommand(strebiqueryp, cnebiqueryp)
        drebiqueryp = cmdebiqueryp.ExecuteReader
        Do While drebiqueryp.Read
            ' xBaseSA is added without a DBNull test, while the three columns below add zero when
            ' their value is DBNull.
            txtTSA_P.Text = Val(txtTSA_P.Text) + drebiqueryp.Item("xBaseSA")
            If IsDBNull(drebiqueryp.Item("xaccsa")) Then
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + 0
            Else
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + drebiqueryp.Item("xAccSA")
            End If
            If IsDBNull(drebiqueryp.Item("Xtrsa")) Then
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + 0
            Else
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + drebiqueryp.Item("Xtrsa")
            End If
            If IsDBNull(drebiqueryp.Item("xcirsa")) Then
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + 0
            Else
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + drebiqueryp.Item("xCIRSA")
            End If
        Loop
        cmdebiqueryp.Dispose()
        cmdebiqueryp = Nothing
        cnebiqueryp.Close()
        cnebiqueryp.Dispose()
        cnebiqueryp = Nothing
    End Sub

    ''' <summary>
    ''' Appends the next serial number to CombocontrolserialnumberTable, leaving combousestatus
    ''' unset so that GetUnUsedSerialNumber can find the new row.
    ''' </summary>
    Private Sub AddSerialNumberToControlTable()
        Dim cnDoes As New OleDbConnection(m.strConnXLDB)
        Dim cmdSelect As OleDbCommand
        Dim drSelect As OleDbDataReader
        Dim cmdInsert As OleDbCommand
        Dim strSelect As String
        Dim strInsert As String
        Dim SerialNumber As Integer = 0
        'add serial number to control table
        strSelect = "select Max(comboserialnumber) as LastNumber from CombocontrolserialnumberTable"
        If cnDoes.State = ConnectionState.Closed Then cnDoes.Open()
        cmdSelect = New OleDbCommand(strSelect, cnDoes)
        drSelect = cmdSelect.ExecuteReader
        drSelect.Read()
        ' Max returns DBNull on an empty table, which gives 1; otherwise the largest number plus
        ' one is used, so a maximum of 41 inserts 42.
        SerialNumber = If(Not IsDBNull(drSelect("LastNumber")), drSelect("Lastnumber") + 1, 1)
        strInsert = "insert into Combocontrolserialnumbertable (ComboserialNumber) values ( " & SerialNumber & ")"
        cmdInsert = New OleDbCommand(strInsert, cnDoes)
        cmdInsert.ExecuteNonQuery()
        cnDoes.Close()
        cnDoes.Dispose()
        cnDoes = Nothing
        cmdSelect.Dispose()
        cmdSelect.Dispose()
        cmdInsert.Dispose()
        cmdInsert = Nothing
    End Sub

    Private Sub btnDELETE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDELETE.Click

    End Sub

    Private Sub btnDoModification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoModification.Click

    End Sub

    Private Sub btnGenerationPresentation_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnGenerationPresentation.Click
        ' These limit checks only show a message and colour the box red, and generation carries on
        ' regardless; for example 6000000 in txtTACCSA_T triggers the first message.
        If Val(txtTACCSA_T.Text) > 5000000 Then
            MsgBox("Accident Sum Assured is more then 50,00,000.", MsgBoxStyle.Information, m.strCompany)
            txtTACCSA_T.ForeColor = Color.Red
        End If
        If Val(txtTTRSA_T.Text) > 2500000 Then
            MsgBox("Term Rider Sum Assured is more then 25,00,000.", MsgBoxStyle.Information, m.strCompany)
            txtTTRSA_T.ForeColor = Color.Red
        End If
        If Val(txtTCIRSA_T.Text) > 500000 Then
            MsgBox("CIR Sum Assured is more then 5,00,000.", MsgBoxStyle.Information, m.strCompany)
            txtTCIRSA_T.ForeColor = Color.Red
        End If
        If IsNumeric(ComboTaxRate.Text) = True Then
            ' The three arrays get indices 0 to 102; the loop resets 0 to 100 to "" or 0, and
            ' slots 101 and 102 keep their ReDim defaults.
            ReDim m.xxPSRNO1(102)
            ReDim m.xxCSRNO(102)
            ReDim m.xxPSRNO2(102)
            Dim index As Integer
            For index = 0 To 100
                m.xxPSRNO1(index) = ""
                m.xxPSRNO2(index) = ""
                m.xxCSRNO(index) = 0
            Next
            m.PFP = 0
            Dim trackProject As Integer = 0
            Dim validateSelected As Boolean = False
            ' Stores the keys of each ticked row (column 11 true, column 7 filled) at that row's
            ' own index in the m arrays, so unticked rows leave gaps; this loop scans rows 0 to
            ' RowCount - 2.
            Do While m.PFP < D1.RowCount - 1
                If Not IsNothing(D1.Item(7, m.PFP).Value) Then
                    If D1.Item(11, m.PFP).Value = True Then
                        trackProject = m.PFP
                        m.xxPSRNO1(m.PFP) = D1.Item(7, m.PFP).Value
                        m.xxPSRNO2(m.PFP) = D1.Item(8, m.PFP).Value
                        m.xxCSRNO(m.PFP) = D1.Item(9, m.PFP).Value
                        validateSelected = True
                    End If
                End If
                m.PFP = m.PFP + 1
            Loop
            ' m.PFP is left pointing at the last ticked row found, or 0 when none was found.
            m.PFP = trackProject
            If validateSelected Then
                Dim row As Integer
                Dim totalSelected As Integer = 0
                Dim singleLine As Integer = 0
                ' Counts ticked rows over every row index; because validateSelected is true,
                ' totalSelected is at least 1, so any count other than 1 means several rows and
                ' goes through EnterMulti.
                For row = 0 To D1.RowCount - 1
                    If Not IsNothing(D1.Item(7, row).Value) Then
                        If D1.Item(11, row).Value = True Then
                            singleLine = row
                            totalSelected = totalSelected + 1
                        End If
                    End If
                Next
                If Not totalSelected = 1 Then
                    EnterMulti()
                Else
                    EnterSingle(singleLine)
                End If

                If IsNumeric(ComboTaxRate.Text) = True Then
                    '*********************************'
                    ' Generate PDF
                    '*********************************'
                    If GeneratePresentation.Visible Then GeneratePresentation.Close()
                    m.TaxSlabSaved = ComboTaxRate.Text
                    If Not totalSelected = 1 Then
                        m.MultiBit = "Y"
                        ' Only the multi path allocates a combo serial number. It runs after
                        ' EnterMulti has refilled singledoublepresentations, which the linking
                        ' step reads.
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
            Else
                MsgBox("Please select a plan in the right most column", MsgBoxStyle.Information, m.strCompany)
            End If

        Else
            MsgBox("Please enter valid income tax slab", MsgBoxStyle.Information, m.strCompany)
            ComboTaxRate.Focus()
        End If
    End Sub

    Private Sub btnJSWorking_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJSWorking.Click

    End Sub

    Private Sub btnModifyPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifyPP.Click

    End Sub

    Private Sub btnShowULIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowULIP.Click

    End Sub

    ''' <summary>
    ''' Stamps every row currently in singledoublepresentations with the given serial, since the
    ''' update has no filter. It then copies all those rows with their keys into
    ''' combocontrolandPresentationLinker. The linker therefore receives exactly the current
    ''' selection, because EnterMulti empties the table before filling it.
    ''' </summary>
    Private Sub BuildPresentationAndComboControlLinker(ByVal FirstUnusedSerialNumber)
        Dim stroutSinglePresentationControlSerialNumber As String = "update singledoublepresentations set controlserialnumber=" & FirstUnusedSerialNumber
        Dim cnDoesSinglePresentationControlSerialNumber As New OleDbConnection(m.strConnXLDB)
        Dim cmdDoesSinglePresentationControlSerialNumber As OleDbCommand
        If cnDoesSinglePresentationControlSerialNumber.State = ConnectionState.Closed Then cnDoesSinglePresentationControlSerialNumber.Open()
        cmdDoesSinglePresentationControlSerialNumber = New OleDbCommand(stroutSinglePresentationControlSerialNumber, cnDoesSinglePresentationControlSerialNumber)
        cmdDoesSinglePresentationControlSerialNumber.ExecuteNonQuery()
        cmdDoesSinglePresentationControlSerialNumber.Dispose()
        cmdDoesSinglePresentationControlSerialNumber = Nothing
        Dim strInsertCombo As String = "insert into combocontrolandPresentationLinker(ComboSerialNumber, PSRNo1, PSRNo2, csrno) select controlserialnumber, xpsrno1, xpsrno2, xcsrno from singledoublepresentations"
        Dim cmdInsertCombo As OleDbCommand = New OleDbCommand(strInsertCombo, cnDoesSinglePresentationControlSerialNumber)
        cmdInsertCombo.ExecuteNonQuery()
        cmdInsertCombo.Dispose()
        cmdInsertCombo = Nothing
        cnDoesSinglePresentationControlSerialNumber.Close()
        cnDoesSinglePresentationControlSerialNumber.Dispose()
        cnDoesSinglePresentationControlSerialNumber = Nothing
    End Sub

    Private Sub D1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles D1.Click

    End Sub

    ''' <summary>
    ''' Deletes the inputtopresentation rows that match all three keys. OleDb binds "?" placeholders
    ''' by position, not by name, so the AddWithValue calls must stay in the order csrno, psrno1,
    ''' psrno2 used in the SQL. Nothing arguments are sent as empty strings.
    ''' </summary>
    Private Sub DelFromIPP(ByVal Dcsrno, ByVal Dpsrno1, ByVal Dpsrno2)
        Dim stroutDelete As String

        stroutDelete = "delete from inputtopresentation " & _
            " where csrno=?" & _
            " and psrno1=?" & _
            " and psrno2=?"

        Dim cnDoesDelete As New OleDbConnection(m.strConnXLDB)
        Dim cmdDoesDelete As OleDbCommand

        If cnDoesDelete.State = ConnectionState.Closed Then cnDoesDelete.Open()
        cmdDoesDelete = New OleDbCommand(stroutDelete, cnDoesDelete)
        cmdDoesDelete.Parameters.AddWithValue("?", If(Dcsrno, ""))
        cmdDoesDelete.Parameters.AddWithValue("?", If(Dpsrno1, ""))
        cmdDoesDelete.Parameters.AddWithValue("?", If(Dpsrno2, ""))
        cmdDoesDelete.ExecuteNonQuery()
        cmdDoesDelete.Dispose()
        cmdDoesDelete = Nothing

        cnDoesDelete.Close()
        cnDoesDelete.Dispose()
        cnDoesDelete = Nothing

    End Sub

    ''' <summary>
    ''' Rebuilds singledoublepresentations from the ticked grid rows: the table is emptied, then
    ''' each selected row is inserted along with its entry age from GetEntryAge.
    ''' </summary>
    Private Sub EnterMulti()

        Dim stroutDoesDelete As String = ""
        Dim stroutDoesInsert As String

        stroutDoesDelete = "delete from singledoublepresentations "

        Dim cnDoesDelete As New OleDbConnection(m.strConnXLDB)
        Dim cmdDoesDelete As OleDbCommand
        If cnDoesDelete.State = ConnectionState.Closed Then
            cnDoesDelete.Open()
        End If
        cmdDoesDelete = New OleDbCommand(stroutDoesDelete, cnDoesDelete)
        cmdDoesDelete.ExecuteNonQuery()
        ' The delete uses its own connection, and each inserted row below opens and closes a
        ' separate one.
        cnDoesDelete.Close()

        Dim row As Integer
        For row = 0 To D1.RowCount - 1
            If Not IsNothing(D1.Item(7, row).Value) Then
                If D1.Item(11, row).Value = True Then
                    Dim xpsrno1 As String
                    Dim xpsrno2 As String
                    Dim xcsrno As Integer
                    Dim xplancode As String
                    Dim xpolterm As Integer
                    Dim xppt As Integer
                    Dim xSA As String
                    xpsrno1 = D1.Item(7, row).Value
                    xpsrno2 = D1.Item(8, row).Value
                    xcsrno = Val(D1.Item(9, row).Value)
                    ' Column 0 holds a coded plan string read by position. For a value such as
                    ' "123-20-15", characters 1-3 give plan code "123", characters 5-6 give
                    ' xpolterm 20 and characters 8-9 give xppt 15. Val yields 0 when a slice is
                    ' not numeric.
                    xplancode = Mid(D1.Item(0, row).Value, 1, 3)
                    xpolterm = Val(Mid(D1.Item(0, row).Value, 5, 2))
                    xppt = Val(Mid(D1.Item(0, row).Value, 8, 2))
                    xSA = D1.Item(1, row).Value
                    ' GetEntryAge is called before the plan-code test, so its lookup runs for
                    ' every ticked row, including one that is then rejected.
                    Dim yearDiff As Integer = CInt(GetEntryAge(xpsrno1, xpsrno2, xcsrno))
                    If IsNumeric(xplancode) Then
                        stroutDoesInsert = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values(?, ?, ?, ?, ?, ?, ?, ?)"

                        Dim cnDoesInsert As New OleDbConnection(m.strConnXLDB)
                        Dim cmdDoesInsert As OleDbCommand
                        If cnDoesInsert.State = ConnectionState.Closed Then
                            cnDoesInsert.Open()
                        End If
                        cmdDoesInsert = New OleDbCommand(stroutDoesInsert, cnDoesInsert)
                        cmdDoesInsert.Parameters.AddWithValue("?", If(xpsrno1, ""))
                        cmdDoesInsert.Parameters.AddWithValue("?", If(xpsrno2, ""))
                        cmdDoesInsert.Parameters.AddWithValue("?", xcsrno)
                        cmdDoesInsert.Parameters.AddWithValue("?", If(xplancode, ""))
                        cmdDoesInsert.Parameters.AddWithValue("?", xpolterm)
                        cmdDoesInsert.Parameters.AddWithValue("?", xppt)
                        cmdDoesInsert.Parameters.AddWithValue("?", If(xSA, ""))
                        cmdDoesInsert.Parameters.AddWithValue("?", yearDiff)
                        cmdDoesInsert.ExecuteNonQuery()
                        cnDoesInsert.Close()
                        cnDoesInsert.Dispose()
                        cnDoesInsert = Nothing

                        cmdDoesInsert.Dispose()
                        cmdDoesInsert = Nothing
                    Else
                        ' A non-numeric plan code ends the loop. Rows already inserted stay in the
                        ' table, later ticked rows are not inserted, and the caller still goes on
                        ' to show the presentation.
                        MsgBox("Enter Multi : Input to Presentation", MsgBoxStyle.Information, m.strCompany)
                        Return
                    End If
                End If
            End If
        Next row

    End Sub

    ''' <summary>
    ''' Does the same staging as EnterMulti for a single grid row and also copies column 10 into
    ''' m.Name. The table is cleared before the plan code is tested, so a non-numeric code leaves
    ''' singledoublepresentations empty after the message.
    ''' </summary>
    Private Sub EnterSingle(ByVal Gridrow)

        Dim stroutDoesDelete As String = ""
        Dim stroutDoesInsert As String

        stroutDoesDelete = "delete from singledoublepresentations "

        Dim cnDoesDelete As New OleDbConnection(m.strConnXLDB)
        Dim cmdDoesDelete As OleDbCommand
        If cnDoesDelete.State = ConnectionState.Closed Then
            cnDoesDelete.Open()
        End If
        cmdDoesDelete = New OleDbCommand(stroutDoesDelete, cnDoesDelete)
        cmdDoesDelete.ExecuteNonQuery()
        cnDoesDelete.Close()

        Dim xpsrno1 As String
        Dim xpsrno2 As String
        Dim xcsrno As Integer
        Dim xplancode As String
        Dim xpolterm As Integer
        Dim xppt As Integer
        Dim xSA As String
        xpsrno1 = D1.Item(7, CInt(Gridrow)).Value
        xpsrno2 = D1.Item(8, CInt(Gridrow)).Value
        xcsrno = Val(D1.Item(9, CInt(Gridrow)).Value)
        xplancode = Mid(D1.Item(0, CInt(Gridrow)).Value, 1, 3)
        xpolterm = Val(Mid(D1.Item(0, CInt(Gridrow)).Value, 5, 2))
        xppt = Val(Mid(D1.Item(0, CInt(Gridrow)).Value, 8, 2))
        xSA = D1.Item(1, CInt(Gridrow)).Value

        Dim yearDiff As Integer = CInt(GetEntryAge(xpsrno1, xpsrno2, xcsrno))
        m.Name = D1.Item(10, CInt(Gridrow)).Value
        If IsNumeric(xplancode) Then
            stroutDoesInsert = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values(?, ?, ?, ?, ?, ?, ?, ?)"

            Dim cnDoesInsert As New OleDbConnection(m.strConnXLDB)
            Dim cmdDoesInsert As OleDbCommand
            If cnDoesInsert.State = ConnectionState.Closed Then
                cnDoesInsert.Open()
            End If
            cmdDoesInsert = New OleDbCommand(stroutDoesInsert, cnDoesInsert)
            cmdDoesInsert.Parameters.AddWithValue("?", If(xpsrno1, ""))
            cmdDoesInsert.Parameters.AddWithValue("?", If(xpsrno2, ""))
            cmdDoesInsert.Parameters.AddWithValue("?", xcsrno)
            cmdDoesInsert.Parameters.AddWithValue("?", If(xplancode, ""))
            cmdDoesInsert.Parameters.AddWithValue("?", xpolterm)
            cmdDoesInsert.Parameters.AddWithValue("?", xppt)
            cmdDoesInsert.Parameters.AddWithValue("?", If(xSA, ""))
            cmdDoesInsert.Parameters.AddWithValue("?", yearDiff)
            cmdDoesInsert.ExecuteNonQuery()
            cmdDoesInsert.Dispose()
            cmdDoesInsert = Nothing

            cnDoesInsert.Close()
            cnDoesInsert.Dispose()
            cnDoesInsert = Nothing

        Else
            MsgBox("Enter Single : Input to Presentation", MsgBoxStyle.Information, m.strCompany)
        End If

    End Sub

    ''' <summary>
    ''' Returns entryage from the first inputtopresentation row that matches the three keys, as a
    ''' raw value that callers convert with CInt. If no row matches, Read returns False and reading
    ''' the item throws. The Finally block closes the reader and connection in that case as well as
    ''' on success.
    ''' </summary>
    Private Function GetEntryAge(ByVal xpsrno1 As Object, ByVal xpsrno2 As Object, ByVal xcsrno As Object) As Object
        Dim strEntryAge As String = "select entryage from inputtopresentation where psrno1=? and psrno2 =? and csrno=?"
        Dim cnEntryAge As New OleDb.OleDbConnection(m.strConnXLDB)
        If cnEntryAge.State = ConnectionState.Closed Then
            cnEntryAge.Open()
        End If
        Dim cmdEntryAge As New OleDbCommand(strEntryAge, cnEntryAge)
        cmdEntryAge.Parameters.AddWithValue("?", If(xpsrno1, ""))
        cmdEntryAge.Parameters.AddWithValue("?", If(xpsrno2, ""))
        ' Parameters are bound by position, so this order must match psrno1, psrno2, csrno in the
        ' query text.
        cmdEntryAge.Parameters.AddWithValue("?", If(xcsrno, ""))
        Dim drEntryAge As OleDbDataReader = cmdEntryAge.ExecuteReader
        Try
            drEntryAge.Read()
            Return drEntryAge.Item("entryage")
        Finally
            drEntryAge.Close()
            cmdEntryAge.Dispose()
            cnEntryAge.Close()
            cnEntryAge.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the smallest serial whose combousestatus is null or empty. This can be an older
    ''' unused number rather than the one AddSerialNumberToControlTable just inserted: if 40 was
    ''' never marked Used, 40 is returned ahead of a new 42.
    ''' </summary>
    Private Function GetUnUsedSerialNumber()
        Dim strGetCombo As String
        Dim cmdGetCombo As OleDbCommand
        Dim drGetCombo As OleDbDataReader
        Dim cnGetCombo As OleDbConnection
        Dim FirstUnusedSerialNumber As Integer = 0
        strGetCombo = "select min(comboserialNumber)  as FirstAvailableNumber  from Combocontrolserialnumbertable where isnull(combousestatus) or combousestatus = ''"
        cnGetCombo = New OleDbConnection(m.strConnXLDB)
        If cnGetCombo.State = ConnectionState.Closed Then cnGetCombo.Open()
        cmdGetCombo = New OleDbCommand(strGetCombo, cnGetCombo)
        drGetCombo = cmdGetCombo.ExecuteReader
        drGetCombo.Read()
        FirstUnusedSerialNumber = (drGetCombo("firstavailablenumber"))
        cnGetCombo.Close()
        cnGetCombo.Dispose()
        cnGetCombo = Nothing
        cmdGetCombo.Dispose()
        cmdGetCombo = Nothing
        Return FirstUnusedSerialNumber
    End Function

    ''' <summary>
    ''' The order matters. A fresh serial row is added first so that at least one unused number
    ''' exists; then the lowest unused number is fetched and linked to the staged rows, and only
    ''' after that is it marked Used.
    ''' </summary>
    Private Sub InitialiseComboControls()

        'Making a new serial number for that combo mix
        AddSerialNumberToControlTable()

        'Aquire that serial number 
        Dim FirstUnusedSerialNumber As Integer = GetUnUsedSerialNumber()
        'Update that serial number for combo mix in table combocontrolandPresentationLinker
        BuildPresentationAndComboControlLinker(FirstUnusedSerialNumber)

        Dim strUpdateCombo As String

        'Update combocontrolserialnumbertable this serial number is now used
        strUpdateCombo = "update Combocontrolserialnumbertable set combousestatus = 'Used' where comboserialNumber=" & FirstUnusedSerialNumber
        Dim cmdUpdateCombo As OleDbCommand
        Dim cnUpdateCombo As OleDbConnection

        cnUpdateCombo = New OleDbConnection(m.strConnXLDB)
        If cnUpdateCombo.State = ConnectionState.Closed Then cnUpdateCombo.Open()
        cmdUpdateCombo = New OleDbCommand(strUpdateCombo, cnUpdateCombo)
        cmdUpdateCombo.ExecuteNonQuery()
        cnUpdateCombo.Close()
        cnUpdateCombo.Dispose()
        cnUpdateCombo = Nothing

        cmdUpdateCombo.Dispose()
        cmdUpdateCombo = Nothing

    End Sub

End Class
