''' <summary>
''' Lists the inputtopresentation records in grid D1, one row per policy, and lets the user tick
''' rows in column 11 to delete them, change one, or build a presentation from them. Building copies
''' the ticked rows' keys into arrays in m and refills singledoublepresentations through EnterSingle
''' or EnterMulti. When more than one row is ticked, it also reserves a combo serial number and
''' links it to those rows before GeneratePresentation is shown. Deleting reloads the grid from the
''' table. Modifying removes the chosen record and returns to Mainpr. Columns 7 to 9 hold the keys
''' PSRNO1, PSRNO2 and CSRNo.
''' </summary>
Public Class inputtoPresentationNEW_EP
    ''' <summary>
    ''' Grid row picked by the last click on D1 and read by btnDoModification_Click; as an Integer
    ''' field it is 0 until the grid is first clicked.
    ''' </summary>
    Dim RowNum As Integer

    Private Sub inputtoPresentationNEW_EP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim iTotal As Double
        Dim xyear As String
        Dim xmonth As String
        Dim xday As String
        Dim xdate As String
        Dim sql1 As String
        Dim conn1 As OleDb.OleDbConnection
        Dim rdr1 As OleDb.OleDbDataReader
        Dim cmd1 As OleDb.OleDbCommand

        ' Starts in single-presentation mode; btnGenerationPresentation_Click sets m.MultiBit to Y
        ' only when two or more ticked rows go into one presentation.
        m.MultiBit = "N"

        ' The slab list is rebuilt on every load, and its first entry is selected so
        ' ComboTaxRate.Text is numeric unless the user types over it.
        ComboTaxRate.Items.Clear()
        ComboTaxRate.Items.Add("00.00")
        ComboTaxRate.Items.Add("10.30")
        ComboTaxRate.Items.Add("20.60")
        ComboTaxRate.Items.Add("30.90")

        ComboTaxRate.SelectedIndex = 0
        ' Two rows to start with, and each record read adds one more, so n records leave n + 2
        ' rows: rows 0 to n - 1 filled and the last two empty.
        D1.RowCount = 2

        i = 0
        ' iTotal collects the yearly premium of the regular-premium records, each instalment sum
        ' multiplied by the number of instalments a year for its mode.
        iTotal = 0

        xyear = DateTime.Today.Year
        xmonth = DateTime.Today.Month
        xday = DateTime.Today.Day
        If xmonth.Length < 2 Then xmonth = "0" & xmonth
        If xday.Length < 2 Then xday = "0" & xday
        xdate = xyear & xmonth & xday
        sql1 = ""
        ' Ordering by csrno and then psrno1 keeps all the records of one CSRNo next to each other
        ' in the grid.
        sql1 = "select * from inputtopresentation order by  csrno,  psrno1"

        conn1 = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn1.State = ConnectionState.Closed Then conn1.Open()

        cmd1 = New OleDb.OleDbCommand(sql1, conn1)
        rdr1 = cmd1.ExecuteReader()

        ' Reads until Read returns False, and each record fills grid row i. HasRows is True once
        ' Read has succeeded, so every record read is shown.
        While True
            If rdr1.Read Then
                If rdr1.HasRows Then
                    ' The plans listed take their payor-benefit premium from the chldPWB columns, the
                    ' others from the CIRPWB ones. Plan codes are compared as text, so both "41" and
                    ' "041" are listed. "50" and "051" are listed in exactly those forms.
                    If Not (rdr1("PlanCode") = "41" Or rdr1("PlanCode") = "041" Or rdr1("PlanCode") = "50" Or rdr1("PlanCode") = "051" Or rdr1("PlanCode") = "102" Or rdr1("PlanCode") = "184" Or rdr1("PlanCode") = "185" Or rdr1("PlanCode") = "159") Then
                        ' Column 0 joins the plan code, policy term and premium term with hyphens;
                        ' EnterSingle and EnterMulti later cut it apart again by character
                        ' position.
                        D1.Item(0, i).Value = rdr1("Plancode") & "-" & rdr1("PolicyTerm") & "-" & rdr1("PremiumTerm")
                        D1.Item(1, i).Value = rdr1("basesumassured")
                        D1.Item(2, i).Value = rdr1("AccSumAssured")
                        D1.Item(3, i).Value = rdr1("TermSumAssured")
                        D1.Item(4, i).Value = rdr1("CIRsumassured")
                        D1.Item(5, i).Value = rdr1("premiummode")
                        ' The first letter of the mode picks the premium columns: S reads the
                        ' Single set, Y the Yly set, H the Hly set and Q the Qly set. A monthly
                        ' mode must match M-ECS or M-ORD exactly; any other mode leaves column 6
                        ' unset and adds nothing to iTotal.
                        If Mid(rdr1("premiummode"), 1, 1) <> "S" Then
                            If Mid(rdr1("premiummode"), 1, 1) <> "Y" Then
                                If Mid(rdr1("premiummode"), 1, 1) <> "H" Then
                                    If Mid(rdr1("premiummode"), 1, 1) <> "Q" Then
                                        If rdr1("premiummode") <> "M-ECS" Then
                                            If rdr1("premiummode") = "M-ORD" Then
                                                ' Column 6 shows one monthly instalment, and iTotal
                                                ' gets twelve of them.
                                                D1.Item(6, i).Value = (rdr1("BaseMlyORDPremium") + rdr1("AccMlyORDPremium") + rdr1("TrMlyORDPremium") + rdr1("CIRMlyORDPremium") + rdr1("CIRPWBMlyORDPremium")) * 1
                                                iTotal = iTotal + ((rdr1("BaseMlyORDPremium") + rdr1("AccMlyORDPremium") + rdr1("TrMlyORDPremium") + rdr1("CIRMlyORDPremium") + rdr1("CIRPWBMlyORDPremium")) * 12)

                                            End If
                                        Else
                                            D1.Item(6, i).Value = (rdr1("BaseMlyECSPremium") + rdr1("AccMlyECSPremium") + rdr1("TrMlyECSPremium") + rdr1("CIRMlyECSPremium") + rdr1("CIRPWBMlyECSPremium")) * 1
                                            iTotal = iTotal + ((rdr1("BaseMlyECSPremium") + rdr1("AccMlyECSPremium") + rdr1("TrMlyECSPremium") + rdr1("CIRMlyECSPremium") + rdr1("CIRPWBMlyECSPremium")) * 12)
                                        End If
                                    Else
                                        ' Quarterly example: components of 100, 20, 0, 0 and 5
                                        ' show 125 in column 6 and add 125 × 4 = 500 to iTotal.
                                        D1.Item(6, i).Value = (rdr1("BaseQlyPremium") + rdr1("AccQlyPremium") + rdr1("TrQlyPremium") + rdr1("CIRQlyPremium") + rdr1("CIRPWBQlyPremium")) * 1
                                        iTotal = iTotal + ((rdr1("BaseQlyPremium") + rdr1("AccQlyPremium") + rdr1("TrQlyPremium") + rdr1("CIRQlyPremium") + rdr1("CIRPWBQlyPremium")) * 4)
                                    End If
                                Else
                                    ' Two half-yearly instalments make up the year that is added
                                    ' to iTotal.
                                    D1.Item(6, i).Value = (rdr1("BaseHlyPremium") + rdr1("AccHlyPremium") + rdr1("TrHlyPremium") + rdr1("CIRHlyPremium") + rdr1("CIRPWBHlyPremium")) * 1
                                    iTotal = iTotal + ((rdr1("BaseHlyPremium") + rdr1("AccHlyPremium") + rdr1("TrHlyPremium") + rdr1("CIRHlyPremium") + rdr1("CIRPWBHlyPremium")) * 2)
                                End If
                            Else
                                ' A yearly premium goes into iTotal once, without scaling.
                                D1.Item(6, i).Value = rdr1("BaseYlyPremium") + rdr1("AccYlyPremium") + rdr1("TrYlyPremium") + rdr1("CIRylyPremium") + rdr1("CIRPWBYlyPremium")
                                iTotal = iTotal + rdr1("BaseYlyPremium") + rdr1("AccYlyPremium") + rdr1("TrYlyPremium") + rdr1("CIRylyPremium") + rdr1("cirPWBYlyPremium")

                            End If
                        Else
                            ' A single premium adds four components, with no payor-benefit column,
                            ' and nothing is added to iTotal.
                            D1.Item(6, i).Value = rdr1("BaseSinglePremium") + rdr1("AccSinglePremium") + rdr1("TrSinglePremium") + rdr1("CIRSinglePremium")
                        End If
                        ' Columns 7 to 9 carry the keys that the delete, modify and presentation
                        ' paths read back. Column 10 holds the name that EnterSingle copies to
                        ' m.Name.
                        D1.Item(7, i).Value = rdr1("PSRNO1")
                        D1.Item(9, i).Value = rdr1("CSRNo")
                        D1.Item(8, i).Value = rdr1("PSRNO2")
                        D1.Item(10, i).Value = rdr1("NAME")
                    Else
                        ' Same cell layout as the branch above; in this branch the payor-benefit
                        ' premiums come from the chldPWB columns.
                        D1.Item(0, i).Value = rdr1("Plancode") & "-" & rdr1("PolicyTerm") & "-" & rdr1("PremiumTerm")
                        D1.Item(1, i).Value = rdr1("basesumassured")
                        D1.Item(2, i).Value = rdr1("AccSumAssured")
                        D1.Item(3, i).Value = rdr1("TermSumAssured")
                        D1.Item(4, i).Value = rdr1("CIRsumassured")
                        D1.Item(5, i).Value = rdr1("premiummode")
                        If Mid(rdr1("premiummode"), 1, 1) <> "S" Then
                            If Mid(rdr1("premiummode"), 1, 1) <> "Y" Then
                                If Mid(rdr1("premiummode"), 1, 1) <> "H" Then
                                    If Mid(rdr1("premiummode"), 1, 1) <> "Q" Then
                                        If rdr1("premiummode") <> "M-ECS" Then
                                            If rdr1("premiummode") = "M-ORD" Then
                                                D1.Item(6, i).Value = (rdr1("BaseMlyORDPremium") + rdr1("AccMlyORDPremium") + rdr1("TrMlyORDPremium") + rdr1("CIRMlyORDPremium") + rdr1("chldPWBMlyORDPremium")) * 1
                                                iTotal = iTotal + ((rdr1("AccMlyORDPremium") + rdr1("TrMlyORDPremium") + rdr1("CIRMlyORDPremium") + rdr1("chldPWBMlyORDPremium")) * 12)
                                            End If
                                        Else
                                            D1.Item(6, i).Value = (rdr1("BaseMlyECSPremium") + rdr1("AccMlyECSPremium") + rdr1("TrMlyECSPremium") + rdr1("CIRMlyECSPremium") + rdr1("chldPWBMlyECSPremium")) * 1
                                            iTotal = iTotal + ((rdr1("BaseMlyECSPremium") + rdr1("AccMlyECSPremium") + rdr1("TrMlyECSPremium") + rdr1("CIRMlyECSPremium") + rdr1("chldPWBMlyECSPremium")) * 12)
                                        End If
                                    Else
                                        D1.Item(6, i).Value = (rdr1("BaseQlyPremium") + rdr1("AccQlyPremium") + rdr1("TrQlyPremium") + rdr1("CIRQlyPremium") + rdr1("chldPWBQlyPremium")) * 1
                                        iTotal = iTotal + ((rdr1("BaseQlyPremium") + rdr1("AccQlyPremium") + rdr1("TrQlyPremium") + rdr1("CIRQlyPremium") + rdr1("chldPWBQlyPremium")) * 4)
                                    End If
                                Else
                                    D1.Item(6, i).Value = (rdr1("BaseHlyPremium") + rdr1("AccHlyPremium") + rdr1("TrHlyPremium") + rdr1("CIRHlyPremium") + rdr1("chldPWBHlyPremium")) * 1
                                    iTotal = iTotal + ((rdr1("BaseHlyPremium") + rdr1("AccHlyPremium") + rdr1("TrHlyPremium") + rdr1("CIRHlyPremium") + rdr1("chldPWBHlyPremium")) * 2)
                                End If
                            Else
                                D1.Item(6, i).Value = rdr1("BaseYlyPremium") + rdr1("AccYlyPremium") + rdr1("TrYlyPremium") + rdr1("CIRylyPremium") + rdr1("chldPWBYlyPremium")
                                iTotal = iTotal + rdr1("BaseYlyPremium") + rdr1("AccYlyPremium") + rdr1("TrYlyPremium") + rdr1("CIRylyPremium") + rdr1("chldPWBYlyPremium")
                            End If
                        Else
                            D1.Item(6, i).Value = rdr1("BaseSinglePremium") + rdr1("AccSinglePremium") + rdr1("TrSinglePremium") + rdr1("CIRSinglePremium")
                        End If
                        D1.Item(7, i).Value = rdr1("PSRNO1")
                        D1.Item(9, i).Value = rdr1("CSRNo")
                        D1.Item(8, i).Value = rdr1("PSRNO2")
                        D1.Item(10, i).Value = rdr1("NAME")
                    End If
                    ' Keeps RowCount at i + 2, so row i already exists before the next record is
                    ' written into it.
                    i = i + 1
                    D1.RowCount = D1.RowCount + 1
                End If
            Else
                Exit While
            End If
        End While

        conn1.Close()
        conn1.Dispose()
        conn1 = Nothing


    End Sub

    ''' <summary>
    ''' Appends the next serial number to Combocontrolserialnumbertable: one above the current
    ''' maximum, or 1 when the table is empty and Max returns NULL. For a maximum of 7 it inserts 8.
    ''' The insert sets only ComboserialNumber.
    ''' </summary>
    Private Sub AddSerialNumberToControlTable()
        Dim LastSerialNumber As Integer = 0
        Dim cmd As OleDb.OleDbCommand
        Dim cmd1 As OleDb.OleDbCommand
        Dim conn1 As OleDb.OleDbConnection
        conn1 = New OleDb.OleDbConnection(m.strConnXLDB)
        Dim sql As String
        Dim rdr As OleDb.OleDbDataReader


        sql = "select Max(comboserialnumber) as LastNumber from CombocontrolserialnumberTable"
        If conn1.State = ConnectionState.Closed Then
            conn1.Open()
        End If

        cmd = New OleDb.OleDbCommand(sql, conn1)
        rdr = cmd.ExecuteReader
        ' An aggregate query without GROUP BY returns exactly one row, so Read is called once
        ' without testing its result.
        rdr.Read()
        LastSerialNumber = If(IsDBNull(rdr("LastNumber")) = False, CInt(rdr("Lastnumber") + 1), 1)
        ' The value is an Integer produced by this method, so it is written straight into the SQL
        ' text.
        sql = "insert into Combocontrolserialnumbertable (ComboserialNumber) values ( " & LastSerialNumber & ")"
        cmd1 = New OleDb.OleDbCommand(sql, conn1)
        cmd1.ExecuteNonQuery()
        conn1.Close()
        conn1.Dispose()
        conn1 = Nothing
        cmd.Dispose()
        cmd.Dispose()
        cmd1.Dispose()
        cmd1 = Nothing
    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes every ticked record from inputtopresentation, then blanks the
    ''' grid and reloads it from the table.
    ''' </summary>
    Private Sub btnDELETE_Click(sender As System.Object, e As System.EventArgs) Handles btnDELETE.Click
        Dim Xpsrno1 As String
        Dim Xpsrno2 As String

        Dim Xcsrno As Integer

        Dim J As Integer

        J = D1.RowCount - 1
        Dim I As Integer = 0
        Dim Ans1 As Integer
        Ans1 = MsgBox("You have chosen to delete records which are marked checked", vbYesNo, m.strCompany)
        ' MsgBox returns 7 for No; any other answer goes on to the delete.
        If Ans1 = 7 Then Exit Sub
        While True
            If I >= J Then Exit While
            If D1.Item(11, I).Value = True Then
                Xcsrno = D1.Item(9, I).Value
                Xpsrno1 = D1.Item(7, I).Value
                Xpsrno2 = D1.Item(8, I).Value
                ' Each ticked row is deleted on its own connection, keyed by the CSRNo, PSRNO1 and
                ' PSRNO2 read from columns 9, 7 and 8.
                DelFromIPP(Xcsrno, Xpsrno1, Xpsrno2)
            End If
            I = I + 1
        End While

        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        x = 0
        y = 0
        z = D1.RowCount - 1

        ' ShowInGrid cuts RowCount back to 2 but leaves the contents of rows 0 and 1. Blanking
        ' columns 0 to 10 here keeps old values from showing when fewer records come back. Column
        ' 11, the tick box, is not touched.
        For x = 0 To z
            For y = 0 To 10

                D1.Item(y, x).Value = ""
            Next y

        Next x

        ShowInGrid()

    End Sub

    ''' <summary>
    ''' Checks the tax slab and records the ticked rows. It then writes them to
    ''' singledoublepresentations and opens GeneratePresentation in single or multi mode, depending
    ''' on how many rows are ticked.
    ''' </summary>
    Private Sub btnGenerationPresentation_Click(sender As System.Object, e As System.EventArgs) Handles btnGenerationPresentation.Click
        Dim q As Integer = 0
        Dim b1 As Boolean = False
        Dim z1 As Integer = 0
        Dim k As Boolean = False
        Dim b2 As Boolean = False

        Dim LowestCSRNO As Integer
        Dim HighestCSRNO As Integer

        If IsNumeric(ComboTaxRate.Text) = True Then

            ' The key arrays are indexed by grid row, so a ticked row's keys can be stored only at
            ' indices 0 to 102.
            ReDim m.xxPSRNO1(102)
            ReDim m.xxCSRNO(102)
            ReDim m.xxPSRNO2(102)
            Dim i As Integer = 0
            For i = 0 To 100
                m.xxPSRNO1(i) = ""
                m.xxPSRNO2(i) = ""
                m.xxCSRNO(i) = 0
            Next i

            ' 99999999 marks LowestCSRNO as not yet set; the check before GeneratePresentation is
            ' shown compares against this value.
            LowestCSRNO = 99999999
            HighestCSRNO = -1

            ' With z1 still 0 and q at 0, a tick in row 0 only sets b2 from the tax text, which
            ' the outer test has already found numeric. So b2 stays False, and the loop ends once
            ' HighestCSRNO reaches RowCount - 1.
            While b1 = False
                HighestCSRNO = HighestCSRNO + 1
                If D1.Item(11, q).Value = True Then
                    If z1 = 1 Then
                        LowestCSRNO = Val(D1.Item(9, HighestCSRNO).Value)
                    Else
                        b2 = Not IsNumeric(ComboTaxRate.Text)
                    End If
                End If
                If b2 = True OrElse HighestCSRNO >= D1.RowCount - 1 Then
                    b1 = True
                End If
            End While

            If b2 = False Then
                m.PFP = 0
                Dim Mm As Integer = 0
                b1 = False
                ' Copies the keys of each ticked row into m.xxPSRNO1, m.xxPSRNO2 and m.xxCSRNO at
                ' that row's index and notes the last ticked row in Mm. Rows whose PSRNO1 cell is
                ' Nothing are skipped.
                While True
                    If m.PFP >= D1.RowCount - 1 Then
                        Exit While
                    End If
                    If Not IsNothing(D1.Item(7, m.PFP).Value) Then


                        If D1.Item(11, m.PFP).Value = True Then
                            Mm = m.PFP
                            m.xxPSRNO1(m.PFP) = D1.Item(7, m.PFP).Value
                            m.xxPSRNO2(m.PFP) = D1.Item(8, m.PFP).Value
                            m.xxCSRNO(m.PFP) = D1.Item(9, m.PFP).Value
                            b1 = True
                        End If
                    End If
                    m.PFP = m.PFP + 1
                End While
                ' m.PFP ends as the last ticked row, or 0 when none is ticked. Example: ticks on
                ' rows 2 and 5 fill the arrays at indices 2 and 5 and leave m.PFP at 5.
                m.PFP = Mm
                If b1 = True Then
                    q = -1
                    z1 = 0
                    Dim LastMulti As Integer = 0
                    ' Counts the ticks in z1 and keeps the last ticked row in LastMulti. q is
                    ' raised before it is used, so rows 0 to RowCount - 1 are all checked.
                    While True
                        If q >= D1.RowCount - 1 Then Exit While
                        q = q + 1
                        If Not IsNothing(D1.Item(7, q).Value) Then
                            If D1.Item(11, q).Value = True Then
                                LastMulti = q
                                z1 = z1 + 1
                            End If
                        End If
                    End While
                    ' A single tick goes through EnterSingle with its row, and two or more go
                    ' through EnterMulti. Either way, singledoublepresentations is emptied before
                    ' anything is inserted.
                    If z1 <> 1 Then
                        EnterMulti()
                    Else
                        EnterSingle(LastMulti)
                    End If

                    If IsNumeric(ComboTaxRate.Text) = True Then

                        ' The earlier loop leaves LowestCSRNO at its start value, so
                        ' GeneratePresentation is closed here before Show is called below.
                        If LowestCSRNO = 99999999 Then
                            GeneratePresentation.Close()
                        End If


                        ' The slab text is saved in m before the presentation form opens.
                        m.TaxSlabSaved = ComboTaxRate.Text
                        If z1 <> 1 Then
                            m.MultiBit = "Y"
                            ' Multi mode also reserves a combo serial number and links it to the
                            ' rows EnterMulti has just written. This call must come after
                            ' EnterMulti, because the linker copies whatever
                            ' singledoublepresentations holds.
                            InitialiseComboControls()
                            GeneratePresentation.Show()

                        Else
                            m.MultiBit = "N"
                            GeneratePresentation.Show()
                        End If
                    Else
                        MsgBox("Please enter valid income tax slab", vbInformation, m.strCompany)
                        ComboTaxRate.Focus()
                    End If


                Else
                    MsgBox("Please select a plan in the right most column", vbInformation, m.strCompany)

                End If


            End If

        Else
            MsgBox("Please enter valid income tax slab", vbInformation, m.strCompany)
            ComboTaxRate.Focus()
        End If

        ' b2 is True only if the earlier loop set it. In that case the only-one-name message is
        ' shown once, k becomes True, and the next pass leaves the loop.
        While True
            If k = True OrElse b2 = False Then

                k = False
                Exit While
            Else
                b2 = False
                MsgBox("Please select only one name", vbInformation, m.strCompany)
                k = True
                If k = False Then
                    Exit While
                End If
            End If
        End While
    End Sub

    Private Sub btnGenPPP_Click(sender As System.Object, e As System.EventArgs) Handles btnGenPPP.Click

    End Sub

    Private Sub btnModifyPP_Click(sender As System.Object, e As System.EventArgs) Handles btnModifyPP.Click
        EarlierPolicies.Show()
    End Sub

    ''' <summary>
    ''' Moves the clicked row's policy into the calculator flow: its keys go into m, the transfer
    ''' routine runs, the record is deleted from inputtopresentation, and Mainpr replaces this form.
    ''' RowNum is zero-based, so the prompt shows it plus one; index 3 reads as row 4.
    ''' </summary>
    Private Sub btnDoModification_Click(sender As System.Object, e As System.EventArgs) Handles btnDoModification.Click
        Dim Ans1 As Microsoft.VisualBasic.MsgBoxResult
        Dim Del As String
        Dim Con As OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        ' 6 is vbYes, the only answer that goes ahead; No and Cancel leave the policy as it is.
        Ans1 = MsgBox("You have chosen to modify policy in row number " & RowNum + 1, vbYesNoCancel, m.strCompany)
        If Ans1 = 6 Then
            ' These three m fields hold the keys that both the transfer routine and the delete
            ' below use.
            m.CSRNO = D1.Item(9, RowNum).Value
            m.PSRNo1 = D1.Item(7, RowNum).Value
            m.PSRNo2 = D1.Item(8, RowNum).Value
            m.transferdatatoform3forcalculator()
            ' The delete comes after the transfer call, so the record still exists while that call
            ' runs. OleDb binds ? parameters by position, so they must be added in the order
            ' csrno, psrno1, psrno2.
            Del = "delete from inputtopresentation  where csrno=? and psrno1=? and psrno2=?"
            Con = New OleDb.OleDbConnection(m.strConnXLDB)
            If Con.State = ConnectionState.Closed Then
                Con.Open()
            End If
            Cmd = New OleDb.OleDbCommand(Del, Con)
            Cmd.Parameters.AddWithValue("?", m.CSRNO)
            ' A Nothing key is sent as an empty string, which matches only empty-string values and
            ' not NULL ones.
            Cmd.Parameters.AddWithValue("?", If(m.PSRNo1, ""))
            Cmd.Parameters.AddWithValue("?", If(m.PSRNo2, ""))
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Cmd = Nothing
            Con.Close()
            Con.Dispose()
            Con = Nothing
            Mainpr.Show()
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Only the grid's Click event updates RowNum. Moving the current row with the keyboard leaves
    ''' RowNum at the last clicked row.
    ''' </summary>
    Private Sub D1_Click(sender As Object, e As System.EventArgs) Handles D1.Click
        RowNum = D1.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Empties singledoublepresentations, then inserts one row per ticked grid row. The entry age
    ''' for each row comes from GetEntryAge.
    ''' </summary>
    Private Sub EnterMulti()
        Dim Xpsrno1 As String
        Dim Xpsrno2 As String

        Dim Xcsrno As Integer
        Dim Xpolterm As Integer
        Dim Xppt As Integer
        Dim xsa1 As String

        Dim CmdStr As String = ""
        Dim xentryAge As Integer
        Dim CmdSta5 As String
        Dim cmd5 As OleDb.OleDbCommand

        Dim cmd As OleDb.OleDbCommand
        Dim con As OleDb.OleDbConnection
        con = Nothing
        Dim plancode As String
        plancode = Nothing

        ' Emptying the table first means it holds only the rows ticked now once this method ends.
        ' BuildPresentationAndComboControlLinker later copies all of it.
        CmdStr = "delete from singledoublepresentations "
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(CmdStr, conn)
        cmd.ExecuteNonQuery()
        conn.Close()

        Dim I As Integer = (-1)

        While True
            If I >= D1.RowCount - 1 Then
                Exit While
            End If
            I = I + 1
            If IsNothing(D1.Item(7, I).Value) = False Then
                If D1.Item(11, I).Value = True Then

                    Xpsrno1 = D1.Item(7, I).Value
                    Xpsrno2 = D1.Item(8, I).Value
                    Xcsrno = Val(D1.Item(9, I).Value)

                    ' Column 0 is cut by position: characters 1 to 3 give the plan code, 5 to 6
                    ' the policy term and 8 to 9 the premium term. For 123-20-15 that yields 123,
                    ' 20 and 15, and Val turns a part with no leading digits into 0.
                    plancode = Mid(D1.Item(0, I).Value, 1, 3)
                    Xpolterm = Val(Mid(D1.Item(0, I).Value, 5, 2))
                    Xppt = Val(Mid(D1.Item(0, I).Value, 8, 2))

                    xsa1 = D1.Item(1, I).Value


                    ' The entry age is read from the stored record rather than the grid, so
                    ' GetEntryAge needs a matching inputtopresentation row.
                    xentryAge = GetEntryAge(Xpsrno1, Xpsrno2, Xcsrno)
                    ' Only a plan code that reads as a number leads to an insert.
                    If IsNumeric(plancode) Then


                        ' The three integers are written into the SQL text, while the two keys,
                        ' the plan code and the sum assured go in as ? parameters. Those are bound
                        ' by position, so the AddWithValue calls must keep the order psrno1,
                        ' psrno2, plan code, sum assured.
                        CmdSta5 = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values(?,?," & Xcsrno & ",?," & Xpolterm & "," & Xppt & ",?," & xentryAge & ")"


                        con = New OleDb.OleDbConnection(m.strConnXLDB)
                        If I < D1.RowCount - 1 Then con.Open()
                        cmd5 = New OleDb.OleDbCommand(CmdSta5, con)
                        cmd5.Parameters.AddWithValue("?", If(Xpsrno1, ""))
                        cmd5.Parameters.AddWithValue("?", If(Xpsrno2, ""))
                        cmd5.Parameters.AddWithValue("?", If(plancode, ""))
                        ' Val reads the sum assured text as a Double: 250000 stays 250000, and
                        ' text with no leading digits becomes 0.
                        cmd5.Parameters.AddWithValue("?", Val(xsa1))
                        cmd5.ExecuteNonQuery()
                        con.Close()
                        con.Dispose()
                        con = Nothing
                        cmd5.Dispose()
                        cmd5 = Nothing
                    Else
                        ' A non-numeric plan code shows a message and ends the loop. Rows already
                        ' inserted stay in the table, and later ticked rows are not inserted.
                        MsgBox("Enter Multi : Input to Presentation", vbInformation, m.strCompany)
                        Exit While
                    End If


                End If
            End If
        End While

    End Sub

    ''' <summary>
    ''' Does for the single grid row Gridrow what EnterMulti does for every ticked row: it empties
    ''' singledoublepresentations and inserts that one row. It also puts the row's name into m.Name.
    ''' </summary>
    Private Sub EnterSingle(Gridrow)
        Dim Xpsrno1 As String
        Dim Xpsrno2 As String

        Dim Xcsrno As Integer
        Dim Xpolterm As Integer
        Dim Xppt As Integer

        Dim CmdStr As String = ""
        Dim xentryAge As Integer
        Dim CmdSta5 As String
        Dim cmd5 As OleDb.OleDbCommand
        Dim Con5 As OleDb.OleDbConnection
        Dim xsa1 As String

        Dim cmd As OleDb.OleDbCommand

        Dim plancode As String

        CmdStr = "delete from singledoublepresentations "

        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(CmdStr, conn)
        cmd.ExecuteNonQuery()
        conn.Close()

        Xpsrno1 = D1.Item(7, Gridrow).Value
        Xpsrno2 = D1.Item(8, Gridrow).Value
        Xcsrno = Val(D1.Item(9, Gridrow).Value)
        ' Uses the same character positions in column 0 as EnterMulti, so a three-character plan
        ' code and two-digit terms are expected.
        plancode = Mid(D1.Item(0, Gridrow).Value, 1, 3)

        Xpolterm = Val(Mid(D1.Item(0, Gridrow).Value, 5, 2))
        Xppt = Val(Mid(D1.Item(0, Gridrow).Value, 8, 2))

        xsa1 = D1.Item(1, Gridrow).Value
        xentryAge = GetEntryAge(Xpsrno1, Xpsrno2, Xcsrno)
        ' m.Name is set even when the plan code check below fails.
        m.Name = D1.Item(10, Gridrow).Value
        If IsNumeric(plancode) Then
            CmdSta5 = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values(?,?," & Xcsrno & ",?," & Xpolterm & "," & Xppt & ",?," & xentryAge & ")"

            Con5 = New OleDb.OleDbConnection(m.strConnXLDB)
            If Con5.State = ConnectionState.Closed Then
                Con5.Open()
            End If
            cmd5 = New OleDb.OleDbCommand(CmdSta5, Con5)
            cmd5.Parameters.AddWithValue("?", If(Xpsrno1, ""))
            cmd5.Parameters.AddWithValue("?", If(Xpsrno2, ""))
            cmd5.Parameters.AddWithValue("?", If(plancode, ""))
            cmd5.Parameters.AddWithValue("?", Val(xsa1))
            cmd5.ExecuteNonQuery()
            cmd5.Dispose()
            cmd5 = Nothing
            Con5.Close()
            Con5.Dispose()
            Con5 = Nothing

        Else
            ' On a non-numeric plan code nothing is inserted, so singledoublepresentations stays
            ' empty after the delete above.
            MsgBox("Enter Single : Input to Presentation", vbInformation, m.strCompany)
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Returns the entryage of the inputtopresentation record with these three keys, using the
    ''' first matching row. A match must exist, because reading the column with no current row
    ''' throws. Parameters follow the SQL order psrno1, psrno2, csrno, unlike the csrno-first order
    ''' of the delete statements.
    ''' </summary>
    Private Function GetEntryAge(xpsrno1, xpsrno2, xcsrno)
        Dim conn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim rdr As OleDb.OleDbDataReader
        Dim sql As String
        sql = "select entryage from inputtopresentation where psrno1=? and psrno2 =? and csrno=?"
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDb.OleDbCommand(sql, conn)
        cmd.Parameters.AddWithValue("?", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("?", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("?", xcsrno)
        rdr = cmd.ExecuteReader
        rdr.Read()
        GetEntryAge = rdr("entryage")
        rdr.Close()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()

    End Function


    Private Function GetUnUsedSerialNumber()
        ' will fetch a non used serial number on the combocontrol bar
        Dim FirstAvailableNumber As Integer = 0
        Dim conn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim rdr As OleDb.OleDbDataReader

        Dim sql As String

        ' Picks the lowest serial whose combousestatus is NULL or an empty string. With serials 1
        ' and 3 marked Used and 2 and 4 unmarked, the result is 2. When no serial is unmarked, Min
        ' returns NULL and the Integer assignment below throws.
        sql = "select min(comboserialNumber)  as FirstAvailableNumber  from Combocontrolserialnumbertable where isnull(combousestatus) or combousestatus = ''"
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        cmd = New OleDb.OleDbCommand(sql, conn)
        rdr = cmd.ExecuteReader()
        rdr.Read()
        FirstAvailableNumber = rdr("firstavailablenumber")
        conn.Close()
        conn.Dispose()
        conn = Nothing
        cmd.Dispose()
        cmd = Nothing
        GetUnUsedSerialNumber = FirstAvailableNumber
    End Function

    Private Sub InitialiseComboControls()
        ' It will create a comboControl serial number in the combocontrolserialnumber table
        ' It will get a first unused comboserialnumber
        ' it will store the unused comboserialnumber in combocontrolandpresentationlinker against the presentation
        AddSerialNumberToControlTable()
        Dim FirstUnusedSerialNumber As Integer

        ' The number used is the lowest unmarked serial, which can be older than the one just
        ' appended.
        FirstUnusedSerialNumber = GetUnUsedSerialNumber()

        BuildPresentationAndComboControlLinker(FirstUnusedSerialNumber)
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim sql As String

        ' The serial is marked Used only after its linker rows are written, so the next
        ' GetUnUsedSerialNumber call moves on to the next unmarked serial.
        sql = "update Combocontrolserialnumbertable set combousestatus = 'Used' where comboserialNumber=" & FirstUnusedSerialNumber
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        cmd = New OleDb.OleDbCommand(sql, conn)
        cmd.ExecuteNonQuery()
        conn.Close()
        conn.Dispose()
        conn = Nothing
        cmd.Dispose()
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Deletes the inputtopresentation rows that match all three keys, bound by position in the
    ''' order csrno, psrno1, psrno2, on a connection of its own. A Nothing psrno is sent as an empty
    ''' string.
    ''' </summary>
    Private Sub DelFromIPP(Dcsrno, Dpsrno1, Dpsrno2)
        Dim Cmd As OleDb.OleDbCommand
        Dim Con As OleDb.OleDbConnection
        Dim Del As String
        Del = "delete from inputtopresentation  where csrno=? and psrno1=? and psrno2=?"
        Con = New OleDb.OleDbConnection(m.strConnXLDB)
        If Con.State = ConnectionState.Closed Then
            Con.Open()
        End If
        Cmd = New OleDb.OleDbCommand(Del, Con)
        Cmd.Parameters.AddWithValue("?", Dcsrno)
        Cmd.Parameters.AddWithValue("?", If(Dpsrno1, ""))
        Cmd.Parameters.AddWithValue("?", If(Dpsrno2, ""))
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        Cmd = Nothing
        Con.Close()
        Con.Dispose()
        Con = Nothing

    End Sub
    Private Sub BuildPresentationAndComboControlLinker(FirstUnusedSerialNumber)
        ' takes figures from singledoublepresentations table and enters them into combocontrolandPresentationlinker with combocontrolserialnumber here named firstunusedserialnumber.
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim cmd1 As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection

        ' Every row of singledoublepresentations gets the same serial; the table holds only the
        ' rows EnterMulti has just written, because it was emptied first.
        sql = "update singledoublepresentations set controlserialnumber=" & FirstUnusedSerialNumber

        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        cmd = New OleDb.OleDbCommand(sql, conn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing

        ' INSERT ... SELECT writes one linker row per singledoublepresentations row, so three
        ' ticked policies give three linker rows that share the serial. It has to run after the
        ' update above, which puts that serial into controlserialnumber.
        sql = "insert into combocontrolandPresentationLinker(ComboSerialNumber, PSRNo1, PSRNo2, csrno) " & _
        "select controlserialnumber, xpsrno1, xpsrno2, xcsrno from singledoublepresentations"

        cmd1 = New OleDb.OleDbCommand(sql, conn)
        cmd1.ExecuteNonQuery()
        cmd1.Dispose()
        cmd1 = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing

    End Sub

    Private Sub btnShowULIP_Click(sender As System.Object, e As System.EventArgs) Handles btnShowULIP.Click


    End Sub


    ''' <summary>
    ''' Reloads D1 from inputtopresentation with the same column layout and premium rules as the
    ''' Load handler. btnDELETE_Click calls it after its deletes.
    ''' </summary>
    Private Sub ShowInGrid()
        Dim i As Integer
        Dim iTotal As Double
        iTotal = 0

        Dim Sql1 As String
        Dim Conn1 As OleDb.OleDbConnection
        Dim Rdr1 As OleDb.OleDbDataReader
        Dim Cmd1 As OleDb.OleDbCommand
        ' Setting RowCount to 2 drops every row after the first two but keeps their contents, and
        ' records are then written again from row 0.
        D1.RowCount = 2
        i = 0

        Sql1 = "select * from inputtopresentation order by  csrno,  psrno1"

        Conn1 = New OleDb.OleDbConnection(m.strConnXLDB)
        If Conn1.State = ConnectionState.Closed Then Conn1.Open()

        Cmd1 = New OleDb.OleDbCommand(Sql1, Conn1)
        Rdr1 = Cmd1.ExecuteReader()

        While True
            If Rdr1.Read Then
                If Rdr1.HasRows Then
                    ' Uses the same plan list as the Load handler to choose between the CIRPWB and
                    ' chldPWB premium columns.
                    If Not (Rdr1("PlanCode") = "41" Or Rdr1("PlanCode") = "041" Or Rdr1("PlanCode") = "50" Or Rdr1("PlanCode") = "051" Or Rdr1("PlanCode") = "102" Or Rdr1("PlanCode") = "184" Or Rdr1("PlanCode") = "185" Or Rdr1("PlanCode") = "159") Then
                        D1.Item(0, i).Value = Rdr1("Plancode") & "-" & Rdr1("PolicyTerm") & "-" & Rdr1("PremiumTerm")
                        D1.Item(1, i).Value = Rdr1("basesumassured")
                        D1.Item(2, i).Value = Rdr1("AccSumAssured")
                        D1.Item(3, i).Value = Rdr1("TermSumAssured")
                        D1.Item(4, i).Value = Rdr1("CIRsumassured")
                        D1.Item(5, i).Value = Rdr1("premiummode")
                        ' Mode handling and annualising match the Load handler; iTotal here is
                        ' local and starts again at 0 on each reload.
                        If Mid(Rdr1("premiummode"), 1, 1) <> "S" Then
                            If Mid(Rdr1("premiummode"), 1, 1) <> "Y" Then
                                If Mid(Rdr1("premiummode"), 1, 1) <> "H" Then
                                    If Mid(Rdr1("premiummode"), 1, 1) <> "Q" Then
                                        If Rdr1("premiummode") <> "M-ECS" Then
                                            If Rdr1("premiummode") = "M-ORD" Then
                                                D1.Item(6, i).Value = (Rdr1("BaseMlyORDPremium") + Rdr1("AccMlyORDPremium") + Rdr1("TrMlyORDPremium") + Rdr1("CIRMlyORDPremium") + Rdr1("CIRPWBMlyORDPremium")) * 1
                                                iTotal = iTotal + ((Rdr1("BaseMlyORDPremium") + Rdr1("AccMlyORDPremium") + Rdr1("TrMlyORDPremium") + Rdr1("CIRMlyORDPremium") + Rdr1("CIRPWBMlyORDPremium")) * 12)

                                            End If
                                        Else
                                            D1.Item(6, i).Value = (Rdr1("BaseMlyECSPremium") + Rdr1("AccMlyECSPremium") + Rdr1("TrMlyECSPremium") + Rdr1("CIRMlyECSPremium") + Rdr1("CIRPWBMlyECSPremium")) * 1
                                            iTotal = iTotal + ((Rdr1("BaseMlyECSPremium") + Rdr1("AccMlyECSPremium") + Rdr1("TrMlyECSPremium") + Rdr1("CIRMlyECSPremium") + Rdr1("CIRPWBMlyECSPremium")) * 12)
                                        End If
                                    Else
                                        D1.Item(6, i).Value = (Rdr1("BaseQlyPremium") + Rdr1("AccQlyPremium") + Rdr1("TrQlyPremium") + Rdr1("CIRQlyPremium") + Rdr1("CIRPWBQlyPremium")) * 1
                                        iTotal = iTotal + ((Rdr1("BaseQlyPremium") + Rdr1("AccQlyPremium") + Rdr1("TrQlyPremium") + Rdr1("CIRQlyPremium") + Rdr1("CIRPWBQlyPremium")) * 4)
                                    End If
                                Else
                                    D1.Item(6, i).Value = (Rdr1("BaseHlyPremium") + Rdr1("AccHlyPremium") + Rdr1("TrHlyPremium") + Rdr1("CIRHlyPremium") + Rdr1("CIRPWBHlyPremium")) * 1
                                    iTotal = iTotal + ((Rdr1("BaseHlyPremium") + Rdr1("AccHlyPremium") + Rdr1("TrHlyPremium") + Rdr1("CIRHlyPremium") + Rdr1("CIRPWBHlyPremium")) * 2)
                                End If
                            Else
                                D1.Item(6, i).Value = Rdr1("BaseYlyPremium") + Rdr1("AccYlyPremium") + Rdr1("TrYlyPremium") + Rdr1("CIRylyPremium") + Rdr1("CIRPWBYlyPremium")
                                iTotal = iTotal + Rdr1("BaseYlyPremium") + Rdr1("AccYlyPremium") + Rdr1("TrYlyPremium") + Rdr1("CIRylyPremium") + Rdr1("cirPWBYlyPremium")

                            End If
                        Else
                            D1.Item(6, i).Value = Rdr1("BaseSinglePremium") + Rdr1("AccSinglePremium") + Rdr1("TrSinglePremium") + Rdr1("CIRSinglePremium")
                        End If
                        D1.Item(7, i).Value = Rdr1("PSRNO1")
                        D1.Item(9, i).Value = Rdr1("CSRNo")
                        D1.Item(8, i).Value = Rdr1("PSRNO2")
                        D1.Item(10, i).Value = Rdr1("NAME")
                    Else
                        D1.Item(0, i).Value = Rdr1("Plancode") & "-" & Rdr1("PolicyTerm") & "-" & Rdr1("PremiumTerm")
                        D1.Item(1, i).Value = Rdr1("basesumassured")
                        D1.Item(2, i).Value = Rdr1("AccSumAssured")
                        D1.Item(3, i).Value = Rdr1("TermSumAssured")
                        D1.Item(4, i).Value = Rdr1("CIRsumassured")
                        D1.Item(5, i).Value = Rdr1("premiummode")
                        If Mid(Rdr1("premiummode"), 1, 1) <> "S" Then
                            If Mid(Rdr1("premiummode"), 1, 1) <> "Y" Then
                                If Mid(Rdr1("premiummode"), 1, 1) <> "H" Then
                                    If Mid(Rdr1("premiummode"), 1, 1) <> "Q" Then
                                        If Rdr1("premiummode") <> "M-ECS" Then
                                            If Rdr1("premiummode") = "M-ORD" Then
                                                D1.Item(6, i).Value = (Rdr1("BaseMlyORDPremium") + Rdr1("AccMlyORDPremium") + Rdr1("TrMlyORDPremium") + Rdr1("CIRMlyORDPremium") + Rdr1("chldPWBMlyORDPremium")) * 1
                                                iTotal = iTotal + ((Rdr1("AccMlyORDPremium") + Rdr1("TrMlyORDPremium") + Rdr1("CIRMlyORDPremium") + Rdr1("chldPWBMlyORDPremium")) * 12)
                                            End If
                                        Else
                                            D1.Item(6, i).Value = (Rdr1("BaseMlyECSPremium") + Rdr1("AccMlyECSPremium") + Rdr1("TrMlyECSPremium") + Rdr1("CIRMlyECSPremium") + Rdr1("chldPWBMlyECSPremium")) * 1
                                            iTotal = iTotal + ((Rdr1("BaseMlyECSPremium") + Rdr1("AccMlyECSPremium") + Rdr1("TrMlyECSPremium") + Rdr1("CIRMlyECSPremium") + Rdr1("chldPWBMlyECSPremium")) * 12)
                                        End If
                                    Else
                                        D1.Item(6, i).Value = (Rdr1("BaseQlyPremium") + Rdr1("AccQlyPremium") + Rdr1("TrQlyPremium") + Rdr1("CIRQlyPremium") + Rdr1("chldPWBQlyPremium")) * 1
                                        iTotal = iTotal + ((Rdr1("BaseQlyPremium") + Rdr1("AccQlyPremium") + Rdr1("TrQlyPremium") + Rdr1("CIRQlyPremium") + Rdr1("chldPWBQlyPremium")) * 4)
                                    End If
                                Else
                                    D1.Item(6, i).Value = (Rdr1("BaseHlyPremium") + Rdr1("AccHlyPremium") + Rdr1("TrHlyPremium") + Rdr1("CIRHlyPremium") + Rdr1("chldPWBHlyPremium")) * 1
                                    iTotal = iTotal + ((Rdr1("BaseHlyPremium") + Rdr1("AccHlyPremium") + Rdr1("TrHlyPremium") + Rdr1("CIRHlyPremium") + Rdr1("chldPWBHlyPremium")) * 2)
                                End If
                            Else
                                D1.Item(6, i).Value = Rdr1("BaseYlyPremium") + Rdr1("AccYlyPremium") + Rdr1("TrYlyPremium") + Rdr1("CIRylyPremium") + Rdr1("chldPWBYlyPremium")
                                iTotal = iTotal + Rdr1("BaseYlyPremium") + Rdr1("AccYlyPremium") + Rdr1("TrYlyPremium") + Rdr1("CIRylyPremium") + Rdr1("chldPWBYlyPremium")
                            End If
                        Else
                            D1.Item(6, i).Value = Rdr1("BaseSinglePremium") + Rdr1("AccSinglePremium") + Rdr1("TrSinglePremium") + Rdr1("CIRSinglePremium")
                        End If
                        D1.Item(7, i).Value = Rdr1("PSRNO1")
                        D1.Item(9, i).Value = Rdr1("CSRNo")
                        D1.Item(8, i).Value = Rdr1("PSRNO2")
                        D1.Item(10, i).Value = Rdr1("NAME")
                    End If
                    i = i + 1
                    D1.RowCount = D1.RowCount + 1
                End If
            Else
                Exit While
            End If
        End While
        Cmd1.Dispose()
        Cmd1 = Nothing
        Conn1.Close()
        Conn1.Dispose()
        Conn1 = Nothing

    End Sub
End Class
